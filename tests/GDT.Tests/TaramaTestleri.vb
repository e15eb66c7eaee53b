''' <summary>
''' Tests the scan: which files it lists from Temp and from the test folder /gd, how the grid shows
''' them, and how pause, stop, the extension and name rules, symbolic links and the fast mode
''' behave. Each test makes /gd with DenemeSurucusu, builds a fresh AnaForm, sets the options with
''' AyarlariHazirla, and starts a scan by menu item or key. A scan counts as finished once Menu_Tara
''' is enabled again, which Bekle waits for while pumping messages. The grid is then read back as
''' full paths through Listelenenler.
''' </summary>
Public Class TaramaTestleri
    <Fact>
    Public Sub Tarama_F2_GecicidekiHerDosyayiVeSurucudekiAtiklariListeler()
        ArayuzdeCalistir(
            Sub()
                Using surucu As New DenemeSurucusu()
                    Dim gecici = Path.Combine(Path.GetTempPath(), "gecici_not.txt")
                    ' The upper bound 1233 makes a 1,234-byte array, which the size column should
                    ' show as 1234 formatted with N0.
                    File.WriteAllBytes(gecici, New Byte(1233) {})
                    ' A .tmp file in a subfolder is listed for its extension, Thumbs.db for its
                    ' name, and belge.txt for neither.
                    Dim atik = surucu.Dosya("alt/eski.tmp", 5)
                    Dim kara = surucu.Dosya("Thumbs.db")
                    Dim temiz = surucu.Dosya("belge.txt")
                    Dim form = YeniAnaForm()
                    AyarlariHazirla(temp:=True)
                    TusBas(form, Keys.F2)
                    Bekle(Function() form.Menu_Tara.Enabled)

                    Dim liste = Listelenenler(form)
                    Assert.Contains(gecici, liste)
                    Assert.Contains(atik, liste)
                    Assert.Contains(kara, liste)
                    Assert.DoesNotContain(temiz, liste)
                    Dim satir = form.Liste.Rows(liste.IndexOf(gecici))
                    ' The folder column holds the Temp path without its trailing slash.
                    ' Listelenenler rejoins it with the file name.
                    Assert.Equal(Path.GetTempPath().TrimEnd("/"c), satir.Cells(0).Value)
                    Assert.Equal("gecici_not.txt", satir.Cells(1).Value)
                    Assert.Equal(1234L.ToString("N0"), satir.Cells(2).Value)
                    ' The date column is the last-write time in the default ToString format.
                    Assert.Equal(File.GetLastWriteTime(gecici).ToString(), satir.Cells(3).Value)
                    Assert.True(form.Menu_Sil.Enabled)
                    Assert.True(form.Menu_Ozet.Visible)
                    Assert.StartsWith("Tarama bitti. ", form.TSLbl.Text)
                    Assert.Contains("Geçen süre: ", form.TSLbl.Text)
                    ' Temp is shared across the whole run, so the test removes its file itself.
                    File.Delete(gecici)
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub Duraklatma_TaramayiBekletir_DevamIleBiter()
        ArayuzdeCalistir(
            Sub()
                Using surucu As New DenemeSurucusu()
                    surucu.CokDosya()
                    Dim form = YeniAnaForm()
                    AyarlariHazirla()
                    form.Menu_Tara.PerformClick()
                    ' Pausing right after the start catches the scan mid-way through the 3,000
                    ' files. After a second of pumping it has still not finished.
                    form.Menu_Pause.PerformClick()
                    Pompala(1000)
                    Assert.False(form.Menu_Tara.Enabled)
                    Assert.Equal("Tarama duraklatıldı...", form.TSLbl.Text)
                    ' P resumes the scan, and all 3,000 rows appear, so the pause lost no files.
                    TusBas(form, Keys.P)
                    Bekle(Function() form.Menu_Tara.Enabled)
                    Assert.Equal(3000, form.Liste.Rows.Count)
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub Durdurma_Esc_TaramayiBitirir()
        ArayuzdeCalistir(
            Sub()
                Using surucu As New DenemeSurucusu()
                    surucu.CokDosya()
                    Dim form = YeniAnaForm()
                    AyarlariHazirla()
                    form.Menu_Tara.PerformClick()
                    TusBas(form, Keys.Escape)
                    Bekle(Function() form.Menu_Tara.Enabled)
                    Assert.StartsWith("Tarama durduruldu. ", form.TSLbl.Text)
                    ' Stopping early leaves some of the 3,000 files unlisted.
                    Assert.True(form.Liste.Rows.Count < 3000)
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub Kurallar_UzantiKaraListeVeHaricBakAdlari()
        ArayuzdeCalistir(
            Sub()
                Using surucu As New DenemeSurucusu()
                    Dim form = YeniAnaForm()
                    AyarlariHazirla()
                    ' An item with or without its dot, in any case.
                    form.secimlistesi.SetItemChecked(form.secimlistesi.Items.Add("XYZ"), True)
                    form.secimlistesi.SetItemChecked(form.secimlistesi.Items.Add(".abc"), True)
                    ' Listed: the added extensions in any case, .tmp and .bak, and THUMBS.DB and
                    ' Folders.NCH matched by name in any case.
                    Dim alinacaklar = {surucu.Dosya("a.xyz"), surucu.Dosya("b.ABC"), surucu.Dosya("c.Tmp"),
                                       surucu.Dosya("yedek.bak"), surucu.Dosya("THUMBS.DB"), surucu.Dosya("k/Folders.NCH")}
                    ' Kept: the two opa .bak files are excluded by name, "tmp" has no extension,
                    ' and "thumbs.db.txt" is a different name.
                    Dim birakilacaklar = {surucu.Dosya("opa12.bak"), surucu.Dosya("OPA11.BAK"), surucu.Dosya("d.txt"),
                                          surucu.Dosya("tmp"), surucu.Dosya("thumbs.db.txt")}
                    ' A file walked twice (the drive checked twice) is listed once.
                    Dim ayarlar = GDT.My.MyProject.Forms.Ayarlar
                    ' Comparing the sorted lists with Equal would catch a second copy of any path.
                    ayarlar.ChxBxSclnSrclr.SetItemChecked(ayarlar.ChxBxSclnSrclr.Items.Add(DenemeSurucusu.Kok & "   (y)"), True)
                    Tara(form)
                    Dim liste = Listelenenler(form)
                    Assert.Equal(alinacaklar.OrderBy(Function(y) y), liste.OrderBy(Function(y) y))
                    ' A scan only lists files and deletes none of them.
                    Assert.True(birakilacaklar.All(Function(y) File.Exists(y)))
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub Kurallar_BaglantiIzlenmez_HizliTaramaSistemKlasorunuAtlar()
        ArayuzdeCalistir(
            Sub()
                Using surucu As New DenemeSurucusu()
                    Dim gercek = surucu.Dosya("gercek/x.tmp")
                    ' The link makes x.tmp reachable a second time through /gd/baglanti. Only its
                    ' real path may appear.
                    Process.Start("ln", $"-s {DenemeSurucusu.Kok}/gercek {DenemeSurucusu.Kok}/baglanti").WaitForExit()
                    Dim sistem = surucu.Dosya("Program Files/y.tmp")
                    ' ProgramW6432 pointing at /gd/Program Files makes that folder the system
                    ' folder that the fast scan skips.
                    Environment.SetEnvironmentVariable("ProgramW6432", Path.GetDirectoryName(sistem))
                    Try
                        Dim form = YeniAnaForm()
                        AyarlariHazirla(hizli:=True)
                        TusBas(form, Keys.Enter)
                        Bekle(Function() form.Menu_Tara.Enabled)
                        ' Enter starts the scan. The result holds only gercek because the link is
                        ' not followed and the system folder is skipped.
                        Assert.Equal({gercek}, Listelenenler(form))

                        GDT.My.MyProject.Forms.Ayarlar.ChxBxHizliTara.Checked = False
                        Tara(form)
                        ' With fast mode off, the system folder is walked and its file is listed
                        ' too.
                        Assert.Equal({gercek, sistem}.OrderBy(Function(y) y), Listelenenler(form).OrderBy(Function(y) y))
                        form.Close()
                    Finally
                        ' Clearing the variable in Finally keeps later scans from skipping this
                        ' path.
                        Environment.SetEnvironmentVariable("ProgramW6432", Nothing)
                    End Try
                End Using
            End Sub)
    End Sub
End Class
