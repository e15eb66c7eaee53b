Public NotInheritable Class Hakkinda
    ''' <summary>
    ''' Runs as the form loads, so every label and the text box are filled before the dialog first
    ''' appears.
    ''' </summary>
    Private Sub Hakkında_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Accumulates the release notes by repeated concatenation; it starts empty so the first +=
        ' yields just the first line.
        Dim yenilikler As String = ""
        ' Kept in its own variable so the update stamp is inserted once, into the "Güncelleme"
        ' line below.
        Dim GUNCELLEME As String = "22.12.2014"
        ' Every entry ends in vbCrLf, the carriage-return plus line-feed pair that a multi-line
        ' Windows text box needs to start a new line, so each entry shows on its own line.
        yenilikler += "İşlevi: HDD (ler) deki gereksiz dosyaları bulup, silerek; yer açmak." & vbCrLf
        yenilikler += "Çalışabileceği OS : Windows Tümü (x32 ve x64)" & vbCrLf
        yenilikler += "Güncelleme : " & GUNCELLEME & vbCrLf
        yenilikler += "Lisans : Ücretsiz (freeware)" & vbCrLf
        yenilikler += "Sorumluk : Kullanıcıya aittir." & vbCrLf
        yenilikler += "Derleme : Microsoft Visual Basic 2010 Express" & vbCrLf
        ' Heading line; each entry after it is indented by three spaces and an asterisk.
        yenilikler += "Bu sürümde neler yeni?" & vbCrLf
        yenilikler += "   * Arayüz değişti. Ayarlar sayfası eklendi." & vbCrLf
        yenilikler += "   * Kalan tahmini süre eklendi." & vbCrLf
        yenilikler += "   * İlerleme durumu iyileştirildi." & vbCrLf
        yenilikler += "   * Bazı hatalar giderildi ve karaliste büyütüldü." & vbCrLf
        yenilikler += "   * Seçilen atık dosya ya da dosyaların klasörde gösterilmesi geliştirildi." & vbCrLf
        yenilikler += "   * Microsoft Office son kullanılanlar listesi de temizlenebiliyor." & vbCrLf
        yenilikler += "   * Bazı hatalar giderildi ve pause durdurması eklendi." & vbCrLf
        yenilikler += "   * Liste sütunlarının boyutlandırılamama hatası giderildi." & vbCrLf
        yenilikler += "   * Simge durumuna küçültürken oluşan hata giderildi" & vbCrLf
        yenilikler += "   * Raporlamadaki hata giderildi." & vbCrLf
        yenilikler += "   * Sonuç bilgisi penceresi eklendi." & vbCrLf
        yenilikler += "   * Sürücü ana klasörünün atlanması hatası giderildi." & vbCrLf
        yenilikler += "   * Derin ve genel tarama seçeneği ekledik." & vbCrLf
        yenilikler += "   * Yazılım Pts,Çrş ve Cuma günleri derin tarama öneriyor." & vbCrLf
        yenilikler += "   * Özet bilgisine dosya sayısı ve geçen süre eklendi." & vbCrLf
        yenilikler += "   * Temel yapıda değişikliğe gidildi." & vbCrLf
        yenilikler += "   * Dosyayı klasörde göster özelliği geliştirildi." & vbCrLf
        yenilikler += "   * Özet/istatistik eklendi." & vbCrLf
        yenilikler += "   * Windows bellek döküm dosyaları da temizlenebiliyor." & vbCrLf
        yenilikler += "   * Sürücü listesinin güncellenebilmesi sağlandı.." & vbCrLf
        yenilikler += "   * Torrent atıkları da temizlenebiliyor." & vbCrLf
        yenilikler += "   * Açılışta güncelleme gerekmediğinde mesaj gelmeyecek." & vbCrLf
        yenilikler += "   * Raporlamadaki küçük bir hata düzeltildi." & vbCrLf
        yenilikler += "   * Raporlama ve güncelleme kontrol seçenekleriniz artık akılda tutuluyor." & vbCrLf
        yenilikler += "   * Raporlama eklendi. (Masaüstüne Rapor*.txt şeklinde)" & vbCrLf
        yenilikler += "   * Ram göstergesindeki hata düzeltildi." & vbCrLf
        yenilikler += "   * Temp klasörünün temizliği seçilince boş klasörler de siliniyor." & vbCrLf
        yenilikler += "   * Arayüz iyileştirildi ve 'Ram Durumu' eklendi." & vbCrLf
        yenilikler += "   * İşlem sonrası oluşan atık dosyalar da artık karalistemizde." & vbCrLf
        yenilikler += "   * Listedeki dosya tıkladığında çıkan bilgiler düzenlendi." & vbCrLf
        yenilikler += "   * Hayalet dosyalar tespit edilebiliyor." & vbCrLf
        yenilikler += "   * Temizlik ve tarama sırasındaki donmalar önlendi." & vbCrLf
        yenilikler += "   * İnternet çerezlerini (cookies) temizleme özelliği eklendi." & vbCrLf
        yenilikler += "   * Recent/Atil hafıza dosyalarını temizleme özelliği eklendi." & vbCrLf
        yenilikler += "   * Kalıcı silme işlemlerinde gereksiz uyarılar kapatıldı." & vbCrLf
        yenilikler += "   * Arayüz istendiği şekilde ölçeklenebiliyor." & vbCrLf
        yenilikler += "   * Temizlik sonucu detay bilgiler veriliyor." & vbCrLf
        yenilikler += "   * Listeden çıkar seçeneği aktifleştirildi." & vbCrLf
        yenilikler += "   * Tarama bitişini BEEP sesiyle bildirme özelliği eklendi." & vbCrLf
        yenilikler += "   * Geri dönüşüm kutusuna ya da direkt silme seçeneği eklendi." & vbCrLf
        yenilikler += "   * F1 tuşu yazılım künyesine bağlandı." & vbCrLf
        yenilikler += "   * Sponsor firma linki eklendi. Arayüz iyileştirildi." & vbCrLf
        ' Doubled quotes inside the literal produce literal quotation marks in the displayed text.
        yenilikler += "   * ""Microsoft Office 2000-2003-XP yeniden kur"" sorunu giderildi.   " & vbCrLf
        yenilikler += "   * Lisans konusuna açıklık getirildi." & vbCrLf
        yenilikler += "   * Derleme ortamı ve sorumluluk detayı verildi." & vbCrLf
        ' Set the title of the form.
        Dim applicationTitle As String
        ' An empty Title attribute falls back to the assembly name, so the caption never consists
        ' of the suffix alone.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            ' GetFileNameWithoutExtension drops a trailing extension, so a name such as "Tool.exe"
            ' becomes "Tool".
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format(applicationTitle + " Hakkında Bilgiler")
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = "Ürün Adı: GDT (Gereksiz Dosya Temizleyicisi)"
        Me.LabelVersion.Text = "Versiyonu: " & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString
        Me.LabelCopyright.Text = "Yazılım hakları: " & Mid(My.Application.Info.Copyright, 10, 13)
        Me.LabelCompanyName.Text = "Yazılım Firması ve yılı: " & My.Application.Info.CompanyName
        ' Assigned last, once the notes string is complete.
        Me.TextBoxDescription.Text = yenilikler
    End Sub

    ''' <summary>
    ''' Closes the About form.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
