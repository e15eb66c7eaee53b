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

    Public Sub ArayuzdeCalistir(govde As Action)
        ' A scan takes every file in Temp and cleaning deletes them: never the machine's own.
        Dim temp = Path.GetTempPath().TrimEnd("/"c)
        If temp = "/tmp" OrElse temp = "/var/tmp" OrElse Environment.GetEnvironmentVariable("HOME") = "/root" Then
            Throw New InvalidOperationException("TMPDIR ve HOME bu çalıştırma için açılmış klasörleri göstermeli (README).")
        End If
        SyncLock _isler
            If _arayuzThread Is Nothing Then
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
        If Not bitti.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("Test bitmedi.")
        If hata IsNot Nothing Then ExceptionDispatchInfo.Capture(hata).Throw()
    End Sub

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

    ''' <summary>A fresh AnaForm as My.Forms' default instance, shown as the start shows it.</summary>
    Public Function YeniAnaForm() As GDT.AnaForm
        GDT.My.MyProject.Forms.AnaForm = Nothing
        Dim form = GDT.My.MyProject.Forms.AnaForm
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Public Sub TusBas(form As GDT.AnaForm, tus As Keys)
        GetType(GDT.AnaForm).GetMethod("AnaForm_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).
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
    Public ReadOnly Metinler As New List(Of String)

    Public Sub New(cevap As DialogResult, Optional bakis As Action(Of Form) = Nothing)
        _cevap = cevap
        _bakis = bakis
        _zamanlayici.Start()
    End Sub

    Private Sub _zamanlayici_Tick(sender As Object, e As EventArgs) Handles _zamanlayici.Tick
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            If form.Modal AndAlso form.Visible AndAlso form.DialogResult = DialogResult.None Then
                Metinler.Add(DiyalogMetni(form))
                _bakis?.Invoke(form)
                form.DialogResult = _cevap
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _zamanlayici.Dispose()
    End Sub
End Class
