Imports System.Net
Imports System.Text

''' <summary>
''' Update-check tests. Each test starts either the JSON server process or a bare HttpListener on a
''' free loopback port, points a new AnaForm at it through GDT_GUNCELLEME_URL, and checks the dialog
''' texts and the TSLbl status line.
''' </summary>
Public Class GuncellemeTestleri
    ''' <summary>The update server stand-in (stubs/GuncellemeSunucusu), started on a free loopback port.</summary>
    Private Class Sunucu
        Implements IDisposable
        ''' <summary>
        ''' The mono process that serves replies in an endless loop. Only Kill in Dispose ends it.
        ''' </summary>
        Private ReadOnly _surec As Process
        Public ReadOnly Adres As String

        Public Sub New(sonVersiyon As String, Optional zorunlu As Boolean = False)
            ' BosPort only found this port free a moment ago, and the server binds it straight
            ' after.
            Dim port = BosPort()
            Adres = $"http://127.0.0.1:{port}/"
            Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GuncellemeSunucusu.exe")
            ' The arguments follow the server's order: port, latest version, link, message, the
            ' mandatory flag and the date. The message is quoted so it stays one argument, and the
            ' Boolean prints as True or False, which Boolean.Parse accepts.
            _surec = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" {port} {sonVersiyon} http://127.0.0.1/indir ""Daha hızlı tarama"" {zorunlu} 20.12.2026") With {
                                   .UseShellExecute = False, .RedirectStandardOutput = True})
            ' It says where it listens once it does.
            _surec.StandardOutput.ReadLine()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _surec.Kill()
            ' Waiting for the exit ensures the process is gone before the next test begins.
            _surec.WaitForExit()
        End Sub
    End Class

    ''' <summary>A new AnaForm whose update check asks the given address.</summary>
    Private Shared Function FormAdresle(adres As String, Optional acilista As Boolean = False) As GDT.AnaForm
        ' The address is set only while YeniAnaForm builds the form, because the tests rely on the
        ' form taking it then. The old value is restored afterwards so later forms keep the
        ' closed-port default that ArayuzdeCalistir sets.
        Dim eski = Environment.GetEnvironmentVariable("GDT_GUNCELLEME_URL")
        Environment.SetEnvironmentVariable("GDT_GUNCELLEME_URL", adres)
        Try
            Return YeniAnaForm(acilista)
        Finally
            Environment.SetEnvironmentVariable("GDT_GUNCELLEME_URL", eski)
        End Try
    End Function

    ''' <summary>The menu's check, its dialogs answered; returns their texts.</summary>
    Private Shared Function MenudenKontrol(form As GDT.AnaForm, cevap As DialogResult) As List(Of String)
        Using cevaplayici As New DiyalogCevaplayici(cevap)
            form.GuncellemeleriKontrolEtToolStripMenuItem.PerformClick()
            ' The dialog shows before the check ends, so Bekle also waits for the wait cursor to
            ' go. By then TSLbl holds the final status.
            Bekle(Function() cevaplayici.Metinler.Count > 0 AndAlso form.Cursor IsNot Cursors.WaitCursor)
            Return cevaplayici.Metinler
        End Using
    End Function

    <Fact>
    Public Sub Guncel_BildirirVeDurumuYazar()
        ArayuzdeCalistir(
            Sub()
                ' Tam pads missing parts with 0, so 1.0.0 equals the form's 1.0.0 whichever way it
                ' is sent, and the server replies with guncel true.
                Using sunucu As New Sunucu("1.0.0")
                    Dim form = FormAdresle(sunucu.Adres)
                    Assert.Equal({"Güncelleme Kontrolü" & vbLf & "Yazılımınız güncel." & vbCrLf & vbCrLf & "Mevcut sürüm : v1.0.0"},
                                 MenudenKontrol(form, DialogResult.OK))
                    Assert.Equal("Güncelleme: Güncel (v1.0.0)", form.TSLbl.Text)
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub YeniSurum_SurumleriYenilikleriVeTarihiGosterir()
        ArayuzdeCalistir(
            Sub()
                Using sunucu As New Sunucu("2.0.0")
                    Dim form = FormAdresle(sunucu.Adres)
                    ' Declining with No leaves the form open. Single shows that only the one
                    ' dialog appeared.
                    Dim metin = MenudenKontrol(form, DialogResult.No).Single()
                    Assert.StartsWith("Güncelleme Mevcut" & vbLf, metin)
                    Assert.Contains("Sizin sürümünüz : v1.0.0  ← eski" & vbCrLf & "Sunucudaki sürüm : v2.0.0  ← yeni", metin)
                    Assert.Contains("Yenilikler:" & vbCrLf & "• Daha hızlı tarama", metin)
                    Assert.Contains("Yayın tarihi: 20.12.2026", metin)
                    ' The server started with zorunlu False, so the mandatory wording must not
                    ' appear.
                    Assert.DoesNotContain("ZORUNLU", metin)
                    Assert.Equal("Güncelleme: Yeni sürüm mevcut (v2.0.0)", form.TSLbl.Text)
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub Zorunlu_UyarirIptalIleAcikKalir()
        ArayuzdeCalistir(
            Sub()
                Using sunucu As New Sunucu("1.2", zorunlu:=True)
                    Dim form = FormAdresle(sunucu.Adres)
                    Dim metin = MenudenKontrol(form, DialogResult.Cancel).Single()
                    Assert.StartsWith("ZORUNLU GÜNCELLEME" & vbLf, metin)
                    Assert.Contains("🔴 BU GÜNCELLEME ZORUNLUDUR.", metin)
                    Assert.Contains("Sunucudaki sürüm : v1.2  ← yeni", metin)
                    ' Cancelling a mandatory update still leaves the form visible.
                    Assert.True(form.Visible)
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub SunucuReddi_MesajiniGosterir()
        ArayuzdeCalistir(
            Sub()
                Using sunucu As New Sunucu("2.0.0")
                    ' The query that GDT appends falls into the fragment, so no versiyon is sent.
                    Dim form = FormAdresle(sunucu.Adres & "#")
                    ' The server answers with hata true and its message, and the form shows that
                    ' message under the rejection line.
                    Assert.Equal({"Güncelleme Kontrolü" & vbLf & "Sunucu isteği reddetti:" & vbCrLf & "versiyon parametresi eksik."},
                                 MenudenKontrol(form, DialogResult.OK))
                    form.Close()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub GecersizYanit_Bildirilir()
        ArayuzdeCalistir(
            Sub()
                Dim port = BosPort()
                Dim dinleyici As New HttpListener()
                dinleyici.Prefixes.Add($"http://127.0.0.1:{port}/")
                dinleyici.Start()
                Try
                    ' Only the first request is served, and with an HTML body instead of JSON.
                    dinleyici.BeginGetContext(Sub(sonuc)
                                                  Dim baglam = dinleyici.EndGetContext(sonuc)
                                                  Dim govde = Encoding.UTF8.GetBytes("<html>bakımdayız</html>")
                                                  baglam.Response.OutputStream.Write(govde, 0, govde.Length)
                                                  baglam.Response.Close()
                                              End Sub, Nothing)
                    Dim form = FormAdresle($"http://127.0.0.1:{port}/")
                    ' A body that does not parse as the expected JSON produces the
                    ' invalid-response dialog rather than a connection error.
                    Assert.Equal({"Sunucu Yanıt Hatası" & vbLf & "Sunucudan geçersiz yanıt alındı."}, MenudenKontrol(form, DialogResult.OK))
                    Assert.Equal("Güncelleme: Geçersiz yanıt", form.TSLbl.Text)
                    form.Close()
                Finally
                    ' Closing in Finally frees the port even if an assertion fails.
                    dinleyici.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Acilista_YeniSurumuSorar_SunucuYoksaSusar_MenudeUyarir()
        ArayuzdeCalistir(
            Sub()
                ' This answerer lives across both forms, so the count checked further down covers
                ' the startup checks of both.
                Using cevap As New DiyalogCevaplayici(DialogResult.No)
                    Using sunucu As New Sunucu("2.0.0")
                        Dim form = FormAdresle(sunucu.Adres, acilista:=True)
                        ' With the startup check on, the dialog opens without any menu click.
                        Bekle(Function() cevap.Metinler.Count = 1)
                        Assert.StartsWith("Güncelleme Mevcut" & vbLf, cevap.Metinler(0))
                        form.Close()
                    End Using

                    ' Nothing listens on this port, so the connection fails.
                    Dim yok = $"http://127.0.0.1:{BosPort()}/"
                    Dim sessiz = FormAdresle(yok, acilista:=True)
                    Bekle(Function() sessiz.TSLbl.Text = "Güncelleme: Bağlantı hatası")
                    ' A failed startup check only sets the status line, so the count stays at the
                    ' one dialog from the first form.
                    Assert.Equal(1, cevap.Metinler.Count)
                    sessiz.Close()
                End Using

                ' A check started from the menu, unlike the startup check, reports the same
                ' failure in a dialog.
                Dim acik = FormAdresle($"http://127.0.0.1:{BosPort()}/")
                Assert.Equal({"Bağlantı Hatası" & vbLf & "Güncelleme sunucusuna bağlanılamadı." & vbCrLf & vbCrLf & "İnternet bağlantınızı kontrol edin."},
                             MenudenKontrol(acik, DialogResult.OK))
                Assert.Equal("Güncelleme: Bağlantı hatası", acik.TSLbl.Text)
                acik.Close()
            End Sub)
    End Sub
End Class
