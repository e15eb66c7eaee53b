' Stand-in for GDT's update server (the vendor's Gdtguncellik.php), which can't be reached here.
' It answers GET ?versiyon=X on http://127.0.0.1:PORT/ with the JSON that AnaForm's
' CheckForUpdatesAsync reads (hata, guncel, versiyon, link, mesaj, zorunlu, tarih), computed
' from the version sent against the latest version it was started with.
' Start: GuncellemeSunucusu.exe PORT SON_VERSIYON LINK MESAJ ZORUNLU(true|false) TARIH
Imports System.IO
Imports System.Net
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Json
Imports System.Text

Module Program
    <DataContract>
    Private Class Yanit
        <DataMember(Name:="hata")> Public Property Hata As Boolean
        <DataMember(Name:="guncel")> Public Property Guncel As Boolean
        <DataMember(Name:="versiyon", EmitDefaultValue:=False)> Public Property Versiyon As String
        <DataMember(Name:="link", EmitDefaultValue:=False)> Public Property Link As String
        <DataMember(Name:="mesaj", EmitDefaultValue:=False)> Public Property Mesaj As String
        <DataMember(Name:="zorunlu")> Public Property Zorunlu As Boolean
        <DataMember(Name:="tarih", EmitDefaultValue:=False)> Public Property Tarih As String
    End Class

    Sub Main(args As String())
        Dim sonVersiyon = Version.Parse(args(1))
        Dim dinleyici As New HttpListener()
        dinleyici.Prefixes.Add($"http://127.0.0.1:{args(0)}/")
        dinleyici.Start()
        Console.WriteLine($"Güncelleme sunucusu http://127.0.0.1:{args(0)}/ adresinde, son sürüm {sonVersiyon}")
        Do
            Dim baglam = dinleyici.GetContext()
            Dim yanit = YanitHazirla(baglam.Request.QueryString("versiyon"), sonVersiyon, args)
            Dim govde As Byte()
            Using akim As New MemoryStream()
                Dim serileyici As New DataContractJsonSerializer(GetType(Yanit))
                serileyici.WriteObject(akim, yanit)
                govde = akim.ToArray()
            End Using
            baglam.Response.ContentType = "application/json; charset=utf-8"
            baglam.Response.ContentLength64 = govde.Length
            baglam.Response.OutputStream.Write(govde, 0, govde.Length)
            baglam.Response.Close()
        Loop
    End Sub

    ' Missing parts count as 0, so 2.0 and 2.0.0 are the same version.
    Private Function Tam(v As Version) As Version
        Return New Version(v.Major, v.Minor, Math.Max(v.Build, 0), Math.Max(v.Revision, 0))
    End Function

    Private Function YanitHazirla(gelen As String, sonVersiyon As Version, args As String()) As Yanit
        Dim gelenVersiyon As Version = Nothing
        If String.IsNullOrWhiteSpace(gelen) Then
            Return New Yanit With {.Hata = True, .Mesaj = "versiyon parametresi eksik."}
        End If
        If Not Version.TryParse(gelen, gelenVersiyon) Then
            Return New Yanit With {.Hata = True, .Mesaj = $"Geçersiz versiyon: {gelen}"}
        End If
        If Tam(gelenVersiyon) >= Tam(sonVersiyon) Then
            Return New Yanit With {.Guncel = True, .Versiyon = sonVersiyon.ToString()}
        End If
        Return New Yanit With {.Versiyon = sonVersiyon.ToString(), .Link = args(2), .Mesaj = args(3),
                               .Zorunlu = Boolean.Parse(args(4)), .Tarih = args(5)}
    End Function
End Module
