''' <summary>
''' Drives the main form through its menus. Each test builds its files with DenemeSurucusu, makes a
''' new form, calls AyarlariHazirla and Tara, then clicks a menu item. It checks the files on disk,
''' the list rows and the dialog texts that DiyalogCevaplayici records in Metinler. Every test
''' closes the form before the Using block ends. The tests cover deletion with its result window,
''' the desktop report, stopping with Escape, the summary counts, sorting by size and the list's
''' context menu.
''' </summary>
Public Class TemizlikTestleri
    ''' <summary>Rows of Sonuc as text, read while it is open.</summary>
    Private Shared Function SonucSatirlari(form As Form) As List(Of String)
        Return CType(form, GDT.Sonuc).BilgiListesi.Rows.Cast(Of DataGridViewRow)().
            Select(Function(satir) String.Join("|", satir.Cells.Cast(Of DataGridViewCell)().Select(Function(h) h.Value))).ToList()
    End Function

    <Fact>
    Public Sub Temizlik_DosyalariSiler_HayaletiSayar_BosGeciciKlasorleriKaldirir()
        ArayuzdeCalistir(
            Sub()
                Using surucu As New DenemeSurucusu()
                    ' The two files to delete have sizes 3 and 5. The ghost below adds 7, making 3
                    ' files and 15 bytes in the scan.
                    Dim silinecekler = {surucu.Dosya("a.tmp", 3), surucu.Dosya("alt/b.tmp", 5)}
                    Dim hayalet = surucu.Dosya("c.tmp", 7)
                    Dim bosKlasor = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "bos_klasor")).FullName
                    Dim doluKlasor = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "dolu")).FullName
                    File.WriteAllText(Path.Combine(doluKlasor, "x"), "x")
                    Dim form = YeniAnaForm()
                    AyarlariHazirla()
                    Tara(form)
                    ' Deleting after the scan leaves a row whose file is gone: the ghost that the
                    ' result counts separately.
                    File.Delete(hayalet)
                    Dim sonuc As List(Of String) = Nothing
                    Using cevap As New DiyalogCevaplayici(DialogResult.Yes,
                                                          Sub(d) If TypeOf d Is GDT.Sonuc Then sonuc = SonucSatirlari(d))
                        form.Menu_Sil.PerformClick()
                        ' Sonuc appearing marks the end of the delete, so the asserts below run
                        ' only after it.
                        Bekle(Function() sonuc IsNot Nothing)
                        ' The first recorded text is the confirmation that was answered Yes.
                        Assert.Equal("Silmekten emin misiniz?" & vbLf & "Listedeki dosyalar silinsin mi?", cevap.Metinler(0))
                    End Using
                    Assert.True(silinecekler.All(Function(y) Not File.Exists(y)))
                    ' The ghost cannot be deleted, so it is the only row left in the list.
                    Assert.Equal({hayalet}, Listelenenler(form))
                    Assert.Equal(6, sonuc.Count)
                    ' 3 + 5 + 7 = 15 bytes across the three scanned files.
                    Assert.Equal("Toplam dosya|3|15 Byte", sonuc(0))
                    Assert.Equal("Silinen|2|15 Byte", sonuc(1))
                    Assert.Equal("Silinemeyen|0|0 Byte", sonuc(2))
                    ' A missing file has no size, so its size column reads "Bilgi yok" instead of
                    ' a byte count.
                    Assert.Equal("Hayaletler (silinemezler)|1|Bilgi yok", sonuc(3))
                    ' Only the prefixes are checked here, because the rest of these rows varies
                    ' between runs.
                    Assert.StartsWith("Toplam taranan|3|", sonuc(4))
                    Assert.StartsWith("Tarama süresi|", sonuc(5))
                    ' The delete removes the empty temp folder but keeps the one holding file x.
                    Assert.False(Directory.Exists(bosKlasor))
                    Assert.True(Directory.Exists(doluKlasor))
                    ' The test removes the kept folder itself.
                    Directory.Delete(doluKlasor, True)
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub Rapor_GeriDonusumIleSilinenleriMasaustuneYazar()
        ArayuzdeCalistir(
            Sub()
                Using surucu As New DenemeSurucusu()
                    Dim dosyalar = {surucu.Dosya("a.tmp"), surucu.Dosya("b.bak")}
                    Dim masaustu = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    Directory.CreateDirectory(masaustu)
                    Dim form = YeniAnaForm()
                    ' With geriDonusum on, the files still count as gone from disk in the check
                    ' below.
                    AyarlariHazirla(geriDonusum:=True)
                    ' The report menu item is clicked again in Finally, so it is restored even if
                    ' the scan or delete throws.
                    form.TemizlikSonrasıRaporVerToolStripMenuItem.PerformClick()
                    Try
                        Tara(form)
                        Using cevap As New DiyalogCevaplayici(DialogResult.Yes)
                            form.Menu_Sil.PerformClick()
                            ' The report is written after the delete, so the test polls the
                            ' desktop until a Rapor_*.txt file appears.
                            Bekle(Function() Directory.GetFiles(masaustu, "Rapor_*.txt").Any())
                        End Using
                    Finally
                        form.TemizlikSonrasıRaporVerToolStripMenuItem.PerformClick()
                    End Try
                    Assert.True(dosyalar.All(Function(y) Not File.Exists(y)))
                    Dim rapor = Directory.GetFiles(masaustu, "Rapor_*.txt").Single()
                    ' The name ends in eight digits, an underscore, six digits and .txt.
                    Assert.Matches("Rapor_\d{8}_\d{6}\.txt$", rapor)
                    Dim satirlar = File.ReadAllLines(rapor).ToList()
                    File.Delete(rapor)
                    Dim silinecek = satirlar.IndexOf("__________---: SİLİNECEKLER : ---__________")
                    Dim silinemeyen = satirlar.IndexOf("__________---: SİLİNEMEYENLER : ---__________")
                    Dim silinen = satirlar.IndexOf("__________---: SİLİNENLER : ---__________")
                    ' All three headers must exist, in this order.
                    Assert.True(0 <= silinecek AndAlso silinecek < silinemeyen AndAlso silinemeyen < silinen)
                    For Each dosya In dosyalar
                        ' Each path must first appear in the to-delete section and last appear in
                        ' the deleted section.
                        Assert.InRange(satirlar.IndexOf(dosya), silinecek, silinemeyen)
                        Assert.InRange(satirlar.LastIndexOf(dosya), silinen, satirlar.Count)
                    Next
                    ' The to-delete section ends with its total two lines above the next header:
                    ' two files, 2 bytes in all.
                    Assert.Equal("Toplam: 2 adet dosya. Toplam boyut: 2 Byte", satirlar(silinemeyen - 2))
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub Durdurma_TemizligiOlduguYerdeKeser()
        ArayuzdeCalistir(
            Sub()
                Using surucu As New DenemeSurucusu()
                    surucu.CokDosya()
                    Dim form = YeniAnaForm()
                    AyarlariHazirla()
                    Tara(form)
                    Using cevap As New DiyalogCevaplayici(DialogResult.Yes)
                        form.Menu_Sil.PerformClick()
                        ' Escape is sent right after the delete starts, while files are still
                        ' being removed.
                        TusBas(form, Keys.Escape)
                        ' Done when scanning is enabled again and a second dialog, after the
                        ' confirmation, has been recorded.
                        Bekle(Function() form.Menu_Tara.Enabled AndAlso cevap.Metinler.Count = 2)
                    End Using
                    Dim kalan = Directory.GetFiles(DenemeSurucusu.Kok, "*", SearchOption.AllDirectories).Length
                    ' Some files must remain: at least 1 and at most 3000.
                    Assert.InRange(kalan, 1, 3000)
                    ' Rows for the removed files are dropped, so the list holds exactly the files
                    ' still on disk.
                    Assert.Equal(kalan, form.Liste.Rows.Count)
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub Ozet_TurlereGoreSayar()
        ArayuzdeCalistir(
            Sub()
                Using surucu As New DenemeSurucusu()
                    For Each ad In {"a.bak", "b.tmp", "c.old", "d.gid", "e.dmp", "Thumbs.db", "f.dwl2", "g.log1"}
                        surucu.Dosya(ad)
                    Next
                    Dim form = YeniAnaForm()
                    AyarlariHazirla()
                    Tara(form)
                    Using cevap As New DiyalogCevaplayici(DialogResult.OK)
                        ' The summary is shown in one dialog, whose text is split into lines.
                        form.Menu_Ozet.PerformClick()
                        ' a.bak counts twice (*.bak and İşlem atıkları), so g.log1 leaves no "other".
                        Assert.Equal({"TARAMA ÖZETİ", "*.bak dosyaları: 1 adet", "İşlem atıkları: 3 adet", ".gid dosyaları: 1 adet",
                                      ".dwl dosyaları: 1 adet", ".chk dosyaları: 0 adet", ".err dosyaları: 0 adet", ".wer dosyaları: 0 adet",
                                      ".dv$ dosyaları: 0 adet", ".$$$ dosyaları: 0 adet", ".dmp dosyaları: 1 adet", "thumbs.db dosyaları: 1 adet",
                                      "Diğer atıllar: 0 adet", "Toplam taranan: 8 dosya"}, cevap.Metinler.Single().Split(vbLf).Take(14))
                    End Using
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub Siralama_BoyutSutunuSayiyaGore()
        ArayuzdeCalistir(
            Sub()
                Using surucu As New DenemeSurucusu()
                    surucu.Dosya("dokuz.tmp", 9)
                    surucu.Dosya("bin.tmp", 1000)
                    surucu.Dosya("ikiyuz.tmp", 200)
                    Dim form = YeniAnaForm()
                    AyarlariHazirla()
                    Tara(form)
                    ' Column 2 holds sizes. Numeric order gives 9 < 200 < 1000, whereas text order
                    ' would put "1000" first.
                    form.Liste.Sort(form.Liste.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
                    Assert.Equal({"dokuz.tmp", "ikiyuz.tmp", "bin.tmp"},
                                 form.Liste.Rows.Cast(Of DataGridViewRow)().Select(Function(s) s.Cells(1).Value.ToString()))
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ListeMenusu_Cikarir_BilgiVerir_KlasordeGosterir()
        ArayuzdeCalistir(
            Sub()
                Using surucu As New DenemeSurucusu()
                    Dim kalan = surucu.Dosya("kalan.tmp", 100)
                    Dim cikan = surucu.Dosya("cikan dosya.tmp", 2000)
                    Dim form = YeniAnaForm()
                    AyarlariHazirla()
                    Tara(form)
                    ' Selects the row at the path's index in Listelenenler, which relies on that
                    ' order matching the grid rows.
                    Dim satirSec = Sub(yol As String)
                                       form.Liste.ClearSelection()
                                       form.Liste.Rows(Listelenenler(form).IndexOf(yol)).Selected = True
                                   End Sub

                    satirSec(cikan)
                    Using cevap As New DiyalogCevaplayici(DialogResult.OK)
                        form.BilgiToolStripMenuItem.PerformClick()
                        ' The info dialog lists only the selected path under its title.
                        Assert.Equal("Seçili Dosya Yolları" & vbLf & cikan, cevap.Metinler.Single())
                    End Using

                    ' explorer.exe is looked up on PATH: this one notes its arguments, one per |.
                    Dim kasif = Path.Combine(DenemeSurucusu.Kok, "kasif")
                    Directory.CreateDirectory(kasif)
                    File.WriteAllText(Path.Combine(kasif, "explorer.exe"), "#!/bin/sh" & vbLf & "printf '%s|' ""$@"" > """ & kasif & "/arg""" & vbLf)
                    ' Marks the script executable so it can be started as explorer.exe.
                    Process.Start("chmod", "+x " & kasif & "/explorer.exe").WaitForExit()
                    Dim eskiYol = Environment.GetEnvironmentVariable("PATH")
                    ' The script's folder goes first, with ":" as the separator, so it is found
                    ' before any other explorer.exe.
                    Environment.SetEnvironmentVariable("PATH", kasif & ":" & eskiYol)
                    Try
                        form.DosyayıGösterToolStripMenuItem.PerformClick()
                        ' The process runs on its own, so the test waits until the script has
                        ' written its arguments.
                        Bekle(Function() File.Exists(kasif & "/arg") AndAlso File.ReadAllText(kasif & "/arg") <> "")
                    Finally
                        ' Restores PATH even if the click or the wait throws.
                        Environment.SetEnvironmentVariable("PATH", eskiYol)
                    End Try
                    ' "cikan dosya.tmp" has a space, yet the script gets one argument,
                    ' "/select,<path>", followed by a single "|".
                    Assert.Equal($"/select,{cikan}|", File.ReadAllText(kasif & "/arg"))

                    form.ListedenCikar.PerformClick()
                    Assert.Equal({kalan}, Listelenenler(form))
                    ' After removing the 2000-byte row, the total counts only kalan's 100 bytes.
                    Assert.Equal("100 Byte", form.LblToplamBoyut.Text)
                    ' Removing a row from the list leaves the file on disk.
                    Assert.True(File.Exists(cikan))
                    form.Close()
                End Using
            End Sub)
    End Sub
End Class
