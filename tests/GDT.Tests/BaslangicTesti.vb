Imports System.Reflection
Imports System.Text.RegularExpressions

Public Class BaslangicTesti
    <Fact>
    Public Sub Baslangic_AnaFormuAcar_SurumuVeBosRamiGosterir()
        ArayuzdeCalistir(
            Sub()
                ' The default instance is cleared so that OnCreateMainForm, a protected method
                ' called here by reflection as the startup calls it, has to create a new AnaForm.
                GDT.My.MyProject.Forms.AnaForm = Nothing
                Dim uygulama As New GDT.My.MyApplication()
                Dim tur = GetType(GDT.My.MyApplication)
                tur.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(uygulama, Nothing)
                Dim form = CType(tur.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(uygulama), GDT.AnaForm)
                ' The startup's MainForm is the My.Forms default instance itself, not a copy.
                Assert.Same(GDT.My.MyProject.Forms.AnaForm, form)
                form.Show()
                Dim surum = GetType(GDT.AnaForm).Assembly.GetName().Version
                Assert.Equal($"GDT (Gereksiz Dosya Temizleyicisi) Ver.{surum}", form.LblProbilgi.Text)
                ' The free-RAM label is filled asynchronously, so Bekle waits up to 5 seconds for
                ' a value such as "%42 boş".
                Bekle(Function() Regex.IsMatch(form.LBLRam.Text, "^%\d+ boş$"), 5)
                form.Close()
            End Sub)
    End Sub
End Class
