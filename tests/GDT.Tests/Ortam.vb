Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

' The forms share My.Forms default instances, the registry and Temp: tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test body on one UI thread, as the program runs its forms, and waits there while
''' Windows Forms messages are pumped.
''' </summary>
Public Module Ortam
    Private ReadOnly _isler As New BlockingCollection(Of Action)
    Private _arayuzThread As Thread
    Public Const AyarAnahtari As String = "Software\ZalvoVia\GDT\Ayarlar"

    Public Sub ArayuzdeCalistir(govde As Action)
        ' A scan takes every file in Temp, cleaning deletes them, and HOME gets the registry and
        ' .asoundrc: both must lie in one folder made for the run, as the README makes them.
        Dim ortak = Path.GetDirectoryName(Path.GetTempPath().TrimEnd("/"c))
        If ortak <> Path.GetDirectoryName(Environment.GetEnvironmentVariable("HOME").TrimEnd("/"c)) OrElse
           ortak = "/" OrElse ortak = "/home" Then
            Throw New InvalidOperationException("TMPDIR ve HOME bu çalıştırma için açılmış klasörleri göstermeli (README).")
        End If
        SyncLock _isler
            If _arayuzThread Is Nothing Then
                ' With no sound card, Mono's player spins a pool thread for the scan's closing
                ' beep: ALSA's null device takes the sound instead.
                File.WriteAllText(Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".asoundrc"), "pcm.!default { type null }" & vbLf)
                ' The silent update check of each new AnaForm asks a closed port on this machine.
                If Environment.GetEnvironmentVariable("GDT_GUNCELLEME_URL") Is Nothing Then
                    Environment.SetEnvironmentVariable("GDT_GUNCELLEME_URL", $"http://127.0.0.1:{BosPort()}/")
                End If
                _arayuzThread = New Thread(Sub()
                                               For Each [is] In _isler.GetConsumingEnumerable()
                                                   [is]()
                                               Next
                                           End Sub) With {.IsBackground = True}
                _arayuzThread.SetApartmentState(ApartmentState.STA)
                _arayuzThread.Start()
            End If
        End SyncLock
        Dim hata As Exception = Nothing
        Dim bitti As New ManualResetEventSlim
        _isler.Add(Sub()
                       Try
                           govde()
                       Catch ex As Exception
                           hata = ex
                       Finally
                           bitti.Set()
                       End Try
                   End Sub)
        If Not bitti.Wait(TimeSpan.FromSeconds(90)) Then Throw New TimeoutException("Test bitmedi.")
        If hata IsNot Nothing Then ExceptionDispatchInfo.Capture(hata).Throw()
    End Sub

    ''' <summary>A loopback port that was free a moment ago.</summary>
    Public Function BosPort() As Integer
        Dim dinleyici As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        dinleyici.Start()
        Dim port = CType(dinleyici.LocalEndpoint, Net.IPEndPoint).Port
        dinleyici.Stop()
        Return port
    End Function

    Public Sub Bekle(kosul As Func(Of Boolean), Optional saniye As Integer = 30)
        Dim sure = Stopwatch.StartNew()
        While Not kosul()
            If sure.Elapsed.TotalSeconds > saniye Then Throw New TimeoutException("Beklenen durum gelmedi.")
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Public Sub Pompala(milisaniye As Integer)
        Dim sure = Stopwatch.StartNew()
        Bekle(Function() sure.ElapsedMilliseconds >= milisaniye)
    End Sub

    ''' <summary>
    ''' A fresh AnaForm as My.Forms' default instance, shown as the start shows it. The start's
    ''' update check is off unless asked for; Nothing leaves no stored settings (a first start).
    ''' </summary>
    Public Function YeniAnaForm(Optional acilistaGuncelleme As Boolean? = False) As GDT.AnaForm
        If acilistaGuncelleme.HasValue Then
            Using anahtar = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(AyarAnahtari)
                anahtar.SetValue("GuncellemeKontrol", If(acilistaGuncelleme.Value, 1, 0))
            End Using
        Else
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(AyarAnahtari, False)
        End If
        GDT.My.MyProject.Forms.AnaForm = Nothing
        Dim form = GDT.My.MyProject.Forms.AnaForm
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Options for a scan of /gd alone, or with Temp.</summary>
    Public Sub AyarlariHazirla(Optional temp As Boolean = False, Optional hizli As Boolean = False, Optional geriDonusum As Boolean = False)
        Dim ayarlar = GDT.My.MyProject.Forms.Ayarlar
        ayarlar.ChxBxSclnSrclr.Items.Clear()
        ayarlar.ChxBxSclnSrclr.SetItemChecked(ayarlar.ChxBxSclnSrclr.Items.Add(DenemeSurucusu.Kok & "   (x)"), True)
        ayarlar.ChxBxTemp.Checked = temp
        ayarlar.ChxBxHizliTara.Checked = hizli
        ayarlar.ChxBxGeriDonusume.Checked = geriDonusum
    End Sub

    Public Sub Tara(form As GDT.AnaForm)
        form.Menu_Tara.PerformClick()
        Bekle(Function() form.Menu_Tara.Enabled)
    End Sub

    ''' <summary>Full paths of the grid's rows.</summary>
    Public Function Listelenenler(form As GDT.AnaForm) As List(Of String)
        Return form.Liste.Rows.Cast(Of DataGridViewRow)().
            Select(Function(satir) Path.Combine(satir.Cells(0).Value.ToString(), satir.Cells(1).Value.ToString())).ToList()
    End Function

    ''' <summary>A key as the form's own KeyDown handler (AnaForm_KeyDown, Ayarlar_KeyDown) takes it.</summary>
    Public Sub TusBas(form As Form, tus As Keys)
        form.GetType().GetMethod(form.GetType().Name & "_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).
            Invoke(form, New Object() {form, New KeyEventArgs(tus)})
    End Sub

    ''' <summary>Text of a modal dialog: a message box's caption and message, else its title.</summary>
    Public Function DiyalogMetni(form As Form) As String
        Dim alan = form.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return form.Text & If(alan Is Nothing, "", vbLf & CStr(alan.GetValue(form)))
    End Function
End Module

''' <summary>
''' Answers each modal dialog that opens while it lives: notes its text, runs the test's look at
''' it, then closes it with the given answer.
''' </summary>
Public Class DiyalogCevaplayici
    Implements IDisposable
    Private WithEvents _zamanlayici As New System.Windows.Forms.Timer With {.Interval = 50}
    Private ReadOnly _cevap As DialogResult
    Private ReadOnly _bakis As Action(Of Form)
    Private ReadOnly _yanitlananlar As New HashSet(Of Form)
    Public ReadOnly Metinler As New List(Of String)

    Public Sub New(cevap As DialogResult, Optional bakis As Action(Of Form) = Nothing)
        _cevap = cevap
        _bakis = bakis
        _zamanlayici.Start()
    End Sub

    Private Sub _zamanlayici_Tick(sender As Object, e As EventArgs) Handles _zamanlayici.Tick
        For Each form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
            If _yanitlananlar.Contains(form) Then
                ' Mono keeps some answered dialogs open (About): Close ends them.
                form.Close()
            Else
                _yanitlananlar.Add(form)
                AddHandler form.FormClosed, Sub() _yanitlananlar.Remove(form)
                Metinler.Add(DiyalogMetni(form))
                _bakis?.Invoke(form)
                ' Mono keeps a reused dialog's last result, and only a change closes it. None leaves
                ' the closing to the look.
                If _cevap <> DialogResult.None Then
                    form.DialogResult = DialogResult.None
                    form.DialogResult = _cevap
                End If
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _zamanlayici.Dispose()
    End Sub
End Class

''' <summary>
''' The folder /gd, made for a test and removed after it: a checked item "/gd   (x)" in Ayarlar
''' makes a scan walk it as it walks a Windows drive.
''' </summary>
Public Class DenemeSurucusu
    Implements IDisposable
    Public Const Kok As String = "/gd"

    Public Sub New()
        If Directory.Exists(Kok) Then Directory.Delete(Kok, True)
        Directory.CreateDirectory(Kok)
    End Sub

    Public Function Dosya(yol As String, Optional boyut As Integer = 1) As String
        Dim tamYol = Path.Combine(Kok, yol)
        Directory.CreateDirectory(Path.GetDirectoryName(tamYol))
        File.WriteAllBytes(tamYol, New Byte(boyut - 1) {})
        Return tamYol
    End Function

    ''' <summary>3,000 .tmp files in 30 folders: enough that a scan or cleaning is still running
    ''' when the test's next step comes.</summary>
    Public Sub CokDosya()
        For i = 1 To 3000
            Dosya($"k{i Mod 30}/d{i}.tmp")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Kok, True)
    End Sub
End Class
