Imports Microsoft.Win32

''' <summary>
''' Tests of the options dialog, the menu settings kept in the registry, the window commands and the
''' About box. Each body runs on the shared UI thread through ArayuzdeCalistir and starts from a
''' fresh AnaForm made by YeniAnaForm.
''' </summary>
Public Class AyarlarTestleri
    <Fact>
    Public Sub SurucuListesi_SecenekMenusundenYenilenir()
        ArayuzdeCalistir(
            Sub()
                Dim form = YeniAnaForm()
                AyarlariHazirla()
                ' AyarlariHazirla has just put the checked /gd item in this list, so the empty
                ' list asserted after the click shows that the refresh replaced the items, not
                ' that there were none to begin with.
                Dim liste = GDT.My.MyProject.Forms.Ayarlar.ChxBxSclnSrclr
                ' The list's context menu is the form's SurucuGuncelle strip, so the
                ' SurucuListesiGuncelle item clicked next acts on this same list.
                Assert.Same(form.SurucuGuncelle, liste.ContextMenuStrip)
                form.SurucuListesiGuncelle.PerformClick()
                ' Only ready NTFS and FAT drives are listed; this machine has none.
                Assert.Empty(liste.Items)
                form.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Secenekler_BostaAcilir_KapatVeEscIleKapanir_TaramadaAcilmaz()
        ArayuzdeCalistir(
            Sub()
                Using surucu As New DenemeSurucusu()
                    ' The scan should list only this file from /gd.
                    Dim atik = surucu.Dosya("a.tmp")
                    ' This file sits in Temp, which the scan lists while the Temp option is on, so
                    ' its absence after the scan proves that the unchecking done in the dialog
                    ' took effect.
                    Dim gecici = Path.Combine(Path.GetTempPath(), "secenek.txt")
                    File.WriteAllText(gecici, "x")
                    Dim form = YeniAnaForm()
                    AyarlariHazirla(temp:=True)
                    ' KAPAT closes it, and what was chosen there is what the next scan uses.
                    Using cevap As New DiyalogCevaplayici(DialogResult.None,
                                                          Sub(d)
                                                              ' With DialogResult.None the answerer sets no
                                                              ' result, so the dialog closes only through the
                                                              ' Button1 click made in this look.
                                                              Dim ayarlar = CType(d, GDT.Ayarlar)
                                                              ayarlar.ChxBxTemp.Checked = False
                                                              ayarlar.Button1.PerformClick()
                                                          End Sub)
                        form.Menu_Secenekler.PerformClick()
                        ' Single shows that exactly one dialog opened. Its recorded text is only
                        ' the title Ayarlar because the dialog is not a message box.
                        Assert.Equal("Ayarlar", cevap.Metinler.Single())
                    End Using
                    Tara(form)
                    Assert.Equal({atik}, Listelenenler(form))
                    File.Delete(gecici)

                    ' S, sent through AnaForm's own KeyDown handler, opens the dialog as well. The
                    ' look then sends Escape through the dialog's own handler.
                    Using cevap As New DiyalogCevaplayici(DialogResult.None, Sub(d) TusBas(d, Keys.Escape))
                        TusBas(form, Keys.S)
                        Assert.Single(cevap.Metinler)
                    End Using

                    ' With 3,000 files the scan is still running when S and the menu item arrive.
                    surucu.CokDosya()
                    ' Cancel would close any dialog that opened, and Assert.Empty then shows that
                    ' neither S nor Menu_Secenekler opened one during the scan.
                    Using cevap As New DiyalogCevaplayici(DialogResult.Cancel)
                        form.Menu_Tara.PerformClick()
                        TusBas(form, Keys.S)
                        form.Menu_Secenekler.PerformClick()
                        ' Escape stops the scan, which makes Menu_Tara enabled again, and that is
                        ' the point Bekle waits for.
                        TusBas(form, Keys.Escape)
                        Bekle(Function() form.Menu_Tara.Enabled)
                        Assert.Empty(cevap.Metinler)
                    End Using
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub MenuAyarlari_KayitDefterindeSaklanir_KalinGosterilir()
        ArayuzdeCalistir(
            Sub()
                ' First start: report off, update check on.
                Dim form = YeniAnaForm(acilistaGuncelleme:=Nothing)
                ' On a first start no key exists, so the report option starts off and the update
                ' check starts on, and the bold font marks the checked items.
                Assert.False(form.TemizlikSonrasıRaporVerToolStripMenuItem.Checked)
                Assert.True(form.AcilistaGuncellemeKontrolYapToolStripMenuItem.Checked)
                Assert.True(form.AcilistaGuncellemeKontrolYapToolStripMenuItem.Font.Bold)
                Assert.False(form.TemizlikSonrasıRaporVerToolStripMenuItem.Font.Bold)

                ' One click both toggles the item and writes Raporla as 1 at once.
                form.TemizlikSonrasıRaporVerToolStripMenuItem.PerformClick()
                Using anahtar = Registry.CurrentUser.OpenSubKey(AyarAnahtari)
                    Assert.Equal(1, anahtar.GetValue("Raporla"))
                End Using
                Assert.True(form.TemizlikSonrasıRaporVerToolStripMenuItem.Font.Bold)
                form.AcilistaGuncellemeKontrolYapToolStripMenuItem.PerformClick()
                Assert.False(form.AcilistaGuncellemeKontrolYapToolStripMenuItem.Font.Bold)
                form.Close()

                ' Clearing the default instance makes My.Forms build a new AnaForm, which reads
                ' the stored values back from the registry.
                GDT.My.MyProject.Forms.AnaForm = Nothing
                form = GDT.My.MyProject.Forms.AnaForm
                form.Show()
                Assert.True(form.TemizlikSonrasıRaporVerToolStripMenuItem.Checked)
                Assert.True(form.TemizlikSonrasıRaporVerToolStripMenuItem.Font.Bold)
                Assert.False(form.AcilistaGuncellemeKontrolYapToolStripMenuItem.Checked)
                ' Closing saves what is shown, even where a click did not.
                form.TemizlikSonrasıRaporVerToolStripMenuItem.Checked = False
                ' BtnClose stores both values: Raporla as 0 from the Checked value set above, and
                ' GuncellemeKontrol as 0 from the earlier click.
                form.BtnClose.PerformClick()
                Using anahtar = Registry.CurrentUser.OpenSubKey(AyarAnahtari)
                    Assert.Equal(0, anahtar.GetValue("Raporla"))
                    Assert.Equal(0, anahtar.GetValue("GuncellemeKontrol"))
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' The window state asked for: with no window manager under Xvfb, Mono's WindowState reads back
    ''' what the X server shows, which stays Normal.
    ''' </summary>
    Private Shared Function IstenenDurum(form As Form) As FormWindowState
        ' Mono keeps the requested state in this private field. Where the field does not exist,
        ' the function falls back to WindowState.
        Dim alan = GetType(Form).GetField("window_state", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Return If(alan Is Nothing, form.WindowState, CType(alan.GetValue(form), FormWindowState))
    End Function

    <Fact>
    Public Sub Pencere_UstteTutar_Kucultur_Kapanir()
        ArayuzdeCalistir(
            Sub()
                Dim form = YeniAnaForm()
                form.Menu_DaimaUstte.PerformClick()
                Assert.True(form.TopMost)
                form.Menu_DaimaUstte.PerformClick()
                Assert.False(form.TopMost)
                form.Menu_Kucult.PerformClick()
                Assert.Equal(FormWindowState.Minimized, IstenenDurum(form))
                ' Going back to Normal first means the BtnMinimize assertion is not satisfied by
                ' the state left over from Menu_Kucult.
                form.WindowState = FormWindowState.Normal
                form.BtnMinimize.PerformClick()
                Assert.Equal(FormWindowState.Minimized, IstenenDurum(form))
                form.Menu_Cik.PerformClick()
                ' Menu_Cik may dispose the form or only hide it, and the test accepts either
                ' outcome.
                Assert.True(form.IsDisposed OrElse Not form.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Kunye_UrunSurumHakVeFirmaBilgisiniGosterir()
        ArayuzdeCalistir(
            Sub()
                Dim form = YeniAnaForm()
                Dim bilgi As GDT.Hakkinda = Nothing
                Dim metinler As String() = Nothing
                ' Each About box is closed with Cancel after the look has copied its texts. The
                ' look runs again on later openings, so bilgi ends up holding the last one.
                Using cevap As New DiyalogCevaplayici(DialogResult.Cancel,
                                                      Sub(d)
                                                          bilgi = CType(d, GDT.Hakkinda)
                                                          metinler = {bilgi.Text, bilgi.LabelProductName.Text, bilgi.LabelVersion.Text,
                                                                      bilgi.LabelCopyright.Text, bilgi.LabelCompanyName.Text}
                                                      End Sub)
                    form.Menu_Kunye.PerformClick()
                    ' The texts are compared in order: window title, then the product, version,
                    ' rights and company labels.
                    Assert.Equal({"GDT Hakkında Bilgiler", "Ürün Adı: GDT (Gereksiz Dosya Temizleyicisi)", "Versiyonu: 1.0.0",
                                  "Yazılım hakları:  © 2014", "Yazılım Firması ve yılı: ZalvoVia"}, metinler)
                    Assert.Contains("Bu sürümde neler yeni?" & vbCrLf, bilgi.TextBoxDescription.Text)
                    form.BtnInfo.PerformClick()
                    TusBas(form, Keys.F1)
                    ' Three openings are counted, from the menu, BtnInfo and F1. A reused dialog
                    ' counts again because FormClosed removes it from the answerer's set.
                    Assert.Equal(3, cevap.Metinler.Count)
                End Using
                form.Close()
            End Sub)
    End Sub
End Class
