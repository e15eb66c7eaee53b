' Windows Forms main window of a junk-file cleaner: it walks chosen drives and special folders on
' a background task, lists matching files in a grid, deletes them on request and reports the
' outcome. A scan runs from Menu_Tara_Click through KlasorTaraRekursif, which pushes hits into a
' concurrent queue. A 100 ms UI timer drains that queue into the grid, and TaramayiTamamla empties
' the rest once the task ends. Deletion in Menu_Sil_Click runs on another task and reports each
' file back to the UI thread through IProgress, after which SilmeIsleminiTamamla builds the
' summary and an optional desktop report. Shared flags, two cancellation sources and a
' manual-reset event keep scan, pause, stop and delete from overlapping; two settings persist in
' the current user's registry, and an HTTP JSON check can announce newer versions.
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports System.IO
Imports System.Net.Http
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Json
Imports System.Text
Imports System.Threading

Public Class AnaForm
    ''' <summary>
    ''' _surukleniyor and _tiklananNokta move the borderless window by dragging: the flag is on
    ''' while the left button is held over the title panel, and the point is the cursor's offset
    ''' inside the form at press time.
    ''' </summary>
    Private _surukleniyor As Boolean = False
    Private _tiklananNokta As Point

    ''' <summary>
    ''' Separate sources let Menu_Dur_Click and closing cancel whichever of scan or delete is
    ''' running; each run replaces its own source with a new one.
    ''' </summary>
    Private _ctsTarama As CancellationTokenSource
    Private _ctsSilme As CancellationTokenSource
    ''' <summary>
    ''' Starts signalled so the worker runs freely. Menu_Pause_Click resets it to block
    ''' KlasorTaraRekursif at its next check, and each stop path sets it again so a blocked worker
    ''' wakes and sees the cancellation.
    ''' </summary>
    Private ReadOnly _pauseEvent As New ManualResetEventSlim(initialState:=True)
    ''' <summary>
    ''' The worker reads this flag before waiting on the event, so an unpaused scan skips the wait
    ''' call for each file.
    ''' </summary>
    Private _isPaused As Boolean = False
    Private _isScanning As Boolean = False
    Private _isDeleting As Boolean = False

    ''' <summary>
    ''' _toplamSurucuBoyut is the used bytes on the chosen drives and _toplamGecenBoyut the bytes of
    ''' files seen so far; their ratio drives the progress bar. The worker changes _toplamGecenBoyut
    ''' and the scanned-file counter through Interlocked, while _toplamCopBoyut is changed only on
    ''' the UI thread.
    ''' </summary>
    Private _toplamSurucuBoyut As Long = 0
    Private _toplamGecenBoyut As Long = 0
    Private _toplamCopBoyut As Long = 0
    Private _toplamTarananDosyaAdedi As Long = 0
    ''' <summary>
    ''' Keeps the scanned-file count of the last finished scan, because TaramayiTamamla zeroes the
    ''' live counter while the summary and result dialogs still need the number.
    ''' </summary>
    Private _toplamTarananDosyaAdediYedek As Long = 0
    Private _baslamaZamani As DateTime
    Private _bitisZamani As DateTime
    Private _zamanBilgi As String = String.Empty
    ''' <summary>
    ''' Inserted into the finish text. Menu_Dur_Click sets it to the stopped wording, and
    ''' TaramaArayuzunuHazirla resets it to the finished wording when a new scan starts.
    ''' </summary>
    Private _bittiMesaji As String = " bitti. "

    ''' <summary>
    ''' All three path collections compare case-insensitively by ordinal. _ozelKlasorler holds
    ''' special roots without a trailing separator, _bulunanDosyalarSet stops a path being queued
    ''' twice, and _bulunanKuyrugu hands found files from the worker to the UI timer.
    ''' </summary>
    Private ReadOnly _ozelKlasorler As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _bulunanDosyalarSet As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _bulunanKuyrugu As New Concurrent.ConcurrentQueue(Of FileInfo)
    ''' <summary>
    ''' Last folder entered by the worker; the timer shows it when no new hits arrived during a
    ''' tick.
    ''' </summary>
    Private _guncelTarananYol As String = String.Empty

    ''' <summary>
    ''' Ticks on the UI thread every 100 ms while a scan is active. It is started in Menu_Tara_Click
    ''' and stopped in TaramayiTamamla, FormClosing and Menu_Cik_Click.
    ''' </summary>
    Private WithEvents _tmrUiGuncelle As New System.Windows.Forms.Timer With {.Interval = 100}

    ''' <summary>
    ''' Path lists for the report. The to-delete list is filled at scan end and the other three
    ''' during deletion, where ghosts are paths that no longer existed when their turn came.
    ''' </summary>
    Private ReadOnly _silineceklerListesi As New List(Of String)
    Private ReadOnly _silinenlerListesi As New List(Of String)
    Private ReadOnly _silinemeyenlerListesi As New List(Of String)
    Private ReadOnly _hayaletlerListesi As New List(Of String)

    Private Const RegistryKeyPath As String = "Software\ZalvoVia\GDT\Ayarlar"

    ''' <summary>
    ''' An environment variable, when set, overrides the built-in update endpoint; the two-operand
    ''' If takes the second value only when the variable is Nothing.
    ''' </summary>
    Private ReadOnly GuncellemeSunucuUrl As String = If(Environment.GetEnvironmentVariable("GDT_GUNCELLEME_URL"), "https://www.vendor.example/Yazilim/Gdt/Gdtguncellik.php")

    ''' <summary>
    ''' Turns on the grid's non-public DoubleBuffered property through reflection so that frequent
    ''' batched row adds redraw without flicker. If reflection fails, the error is ignored and the
    ''' grid keeps its default painting.
    ''' </summary>
    Private Shared Sub DoubleBufferedAktifEt(dgv As DataGridView)
        Try
            Dim ozellik As Reflection.PropertyInfo = GetType(DataGridView).GetProperty("DoubleBuffered",
                Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If ozellik IsNot Nothing Then
                ozellik.SetValue(dgv, True, Nothing)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the window and then awaits a silent update check, but only if the saved setting
    ''' allows it. Settings are read from the registry before that check so the menu item's Checked
    ''' state reflects the stored value.
    ''' </summary>
    Private Async Sub AnaForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Forces TLS 1.2 for outgoing connections, which the HttpClient in CheckForUpdatesAsync
        ' uses.
        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        LblProbilgi.Text = $"GDT (Gereksiz Dosya Temizleyicisi) Ver.{My.Application.Info.Version}"
        Label3.Text = String.Empty
        Label4.Text = String.Empty
        ' On Monday, Wednesday and Friday the fast-scan option is cleared at start, so on those
        ' days a scan does not skip the program and system folders that Menu_Tara_Click excludes.
        If DateTime.Now.DayOfWeek = DayOfWeek.Monday OrElse
           DateTime.Now.DayOfWeek = DayOfWeek.Wednesday OrElse
           DateTime.Now.DayOfWeek = DayOfWeek.Friday Then
            Ayarlar.ChxBxHizliTara.Checked = False
        End If
        Menu_Sil.Enabled = False
        Menu_Pause.Enabled = False
        Menu_Dur.Enabled = False
        ' The drive checklist gets a context menu whose refresh item is wired to SuruculeriAl.
        Ayarlar.ChxBxSclnSrclr.ContextMenuStrip = SurucuGuncelle
        SuruculeriAl()
        Liste.Font = Label1.Font
        Liste.RowHeadersDefaultCellStyle.BackColor = Color.Blue
        DoubleBufferedAktifEt(Liste)
        ' Every extension, blacklist name and folder option starts checked, so the first scan
        ' applies all rules.
        TumListeyiIsaretle(secimlistesi, True)
        TumListeyiIsaretle(ChxbxKaralistedosya, True)
        TumListeyiIsaretle(secimklasorleri, True)
        ' Showing the check margin makes the Checked state of the two persisted menu items
        ' visible.
        Dim ayarMenusu = TryCast(AcilistaGuncellemeKontrolYapToolStripMenuItem.Owner, ToolStripDropDownMenu)
        If ayarMenusu IsNot Nothing Then
            ayarMenusu.ShowCheckMargin = True
        End If
        AyarlariRegistrydenOku()
        If AcilistaGuncellemeKontrolYapToolStripMenuItem.Checked Then
            Await CheckForUpdatesAsync(True, False)
        End If
    End Sub

    ''' <summary>
    ''' Stops the timer and cancels both tasks. Setting the pause event matters because a paused
    ''' worker is blocked in Wait and would otherwise never see the cancel. Settings are saved last.
    ''' </summary>
    Private Sub AnaForm_FormClosing(sender As Object, e As FormClosingEventArgs) _
        Handles Me.FormClosing
        _tmrUiGuncelle.Stop()
        _ctsTarama?.Cancel()
        _ctsSilme?.Cancel()
        _pauseEvent.Set()
        AyarlariRegistryeKaydet()
    End Sub

    ''' <summary>
    ''' CreateSubKey opens the key or creates it if absent. Missing values fall back to 0 for the
    ''' report and 1 for the start-up check, so a first run checks for updates and writes no report.
    ''' Any value that does not print as "1" reads as off, and a registry error leaves the designer
    ''' defaults.
    ''' </summary>
    Private Sub AyarlariRegistrydenOku()
        Try
            Using anahtar As RegistryKey = Registry.CurrentUser.CreateSubKey(RegistryKeyPath)
                If anahtar IsNot Nothing Then
                    Dim raporlaDegeri = anahtar.GetValue("Raporla", 0)
                    Dim guncellemeDegeri = anahtar.GetValue("GuncellemeKontrol", 1)
                    Dim raporla As Boolean = raporlaDegeri IsNot Nothing AndAlso raporlaDegeri.ToString() = "1"
                    Dim guncellemeKontrol As Boolean = guncellemeDegeri IsNot Nothing AndAlso guncellemeDegeri.ToString() = "1"

                    TemizlikSonrasıRaporVerToolStripMenuItem.Checked = raporla
                    AcilistaGuncellemeKontrolYapToolStripMenuItem.Checked = guncellemeKontrol

                    MenuSecimGorunumunuGuncelle(TemizlikSonrasıRaporVerToolStripMenuItem)
                    MenuSecimGorunumunuGuncelle(AcilistaGuncellemeKontrolYapToolStripMenuItem)
                End If
            End Using
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Writes DWORD values 1 or 0, the form AyarlariRegistrydenOku compares against. It is called
    ''' on each toggle and again on closing, and failures are swallowed.
    ''' </summary>
    Private Sub AyarlariRegistryeKaydet()
        Try
            Using anahtar As RegistryKey = Registry.CurrentUser.CreateSubKey(RegistryKeyPath)
                If anahtar IsNot Nothing Then
                    anahtar.SetValue("Raporla", If(TemizlikSonrasıRaporVerToolStripMenuItem.Checked, 1, 0),
                                     RegistryValueKind.DWord)
                    anahtar.SetValue("GuncellemeKontrol",
                                     If(AcilistaGuncellemeKontrolYapToolStripMenuItem.Checked, 1, 0),
                                     RegistryValueKind.DWord)
                End If
            End Using
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Depth-first walk run on the worker task: it handles the files of a folder first, then
    ''' recurses into each subfolder, so stack depth equals folder depth. Matches go to the queue,
    ''' never to the grid directly. Cancellation makes it return rather than throw, so the awaiting
    ''' Task.Run completes normally. The catch blocks skip unreadable folders and files without any
    ''' message.
    ''' </summary>
    Private Sub KlasorTaraRekursif(dizin As String,
                                   ozelKlasorMu As Boolean,
                                   hizliTara As Boolean,
                                   haricKlasorler As HashSet(Of String),
                                   karaListeDosyalar As HashSet(Of String),
                                   hedefUzantilar As HashSet(Of String),
                                   token As CancellationToken)

        If token.IsCancellationRequested Then Return
        ' A paused scan blocks here until it is resumed. Wait with the token throws
        ' OperationCanceledException when a stop arrives, and that ends this branch of the walk.
        If _isPaused Then
            Try
                _pauseEvent.Wait(token)
            Catch ex As OperationCanceledException
                Return
            End Try
        End If
        If token.IsCancellationRequested Then Return
        Dim dirInfo As DirectoryInfo
        Try
            dirInfo = New DirectoryInfo(dizin)
            ' Reparse points such as junctions and symbolic links are not followed, which keeps
            ' the walk from looping or covering a tree twice through a link. If reading the
            ' attributes fails, the folder is skipped.
            If (dirInfo.Attributes And FileAttributes.ReparsePoint) = FileAttributes.ReparsePoint Then
                Return
            End If
        Catch
            Return
        End Try

        ' The trailing separator is dropped, so "C:\" becomes "C:". This matches how
        ' _ozelKlasorler and the fast-scan exclusions were stored.
        Dim normalizedDir As String = dizin.TrimEnd(Path.DirectorySeparatorChar)
        ' During a drive walk a special folder is skipped because it is scanned as its own root,
        ' where every file counts; inside such a root this check is off. Fast-scan exclusions stop
        ' only ordinary walks and only when that option is on. Both checks compare the exact
        ' folder path, and skipping a folder also skips all its subfolders.
        If Not ozelKlasorMu AndAlso _ozelKlasorler.Contains(normalizedDir) Then Return
        If hizliTara AndAlso Not ozelKlasorMu AndAlso haricKlasorler.Contains(normalizedDir) Then Return

        _guncelTarananYol = dizin
        Try
            For Each dosya As FileInfo In dirInfo.EnumerateFiles()
                If token.IsCancellationRequested Then Return
                If _isPaused Then
                    Try
                        _pauseEvent.Wait(token)
                    Catch ex As OperationCanceledException
                        Return
                    End Try
                End If
                ' Every file looked at is counted, match or not, and its size feeds the progress
                ' ratio. Interlocked keeps these counters consistent while the UI thread reads
                ' them.
                Interlocked.Increment(_toplamTarananDosyaAdedi)
                Try
                    Dim size = dosya.Length
                    Interlocked.Add(_toplamGecenBoyut, size)
                    Dim silinsinMi As Boolean = False
                    ' Selection order: any file inside a special root; otherwise a checked
                    ' blacklist name; otherwise a checked extension, except for two specific file
                    ' names and any folder path containing the segment given below. For example, a
                    ' .tmp file under a drive root matches if ".tmp" is checked.
                    If ozelKlasorMu Then
                        silinsinMi = True
                    ElseIf karaListeDosyalar.Contains(dosya.Name) Then
                        silinsinMi = True
                    ElseIf hedefUzantilar.Contains(dosya.Extension) AndAlso
                           Not dosya.Name.Equals("opa12.bak", StringComparison.OrdinalIgnoreCase) AndAlso
                           Not dosya.Name.Equals("opa11.bak", StringComparison.OrdinalIgnoreCase) AndAlso
                           dizin.IndexOf("\Avira\", StringComparison.OrdinalIgnoreCase) = -1 Then
                        silinsinMi = True
                    End If
                    If silinsinMi Then
                        ' Add returns False for a path already seen, so a file reached twice is
                        ' queued once.
                        If _bulunanDosyalarSet.Add(dosya.FullName) Then
                            _bulunanKuyrugu.Enqueue(dosya)
                        End If
                    End If
                Catch
                End Try
            Next
        Catch
        End Try

        ' Runs even when listing the files failed, so an unreadable file list does not stop
        ' descent into subfolders. A failure while listing subfolders ends the walk of this folder
        ' only.
        Try
            For Each altKlasor In dirInfo.EnumerateDirectories()
                If token.IsCancellationRequested Then Return
                KlasorTaraRekursif(altKlasor.FullName, ozelKlasorMu, hizliTara,
                               haricKlasorler, karaListeDosyalar, hedefUzantilar, token)
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Acts only while scanning and not paused, so a paused scan freezes the time labels and leaves
    ''' the queue unread until it resumes.
    ''' </summary>
    Private Sub _tmrUiGuncelle_Tick(sender As Object, e As EventArgs) Handles _tmrUiGuncelle.Tick
        If _isScanning AndAlso Not _isPaused Then
            ' The estimate is refreshed only while the seconds part of the elapsed time is a
            ' multiple of 3, so it does not jump every 100 ms.
            If (DateTime.Now - _baslamaZamani).Seconds Mod 3 = 0 Then
                Label3.Text = SureTahmini()
            End If
            Label4.Text = GecenZaman()

            If _toplamSurucuBoyut > 0 Then
                ' Percent of used drive bytes passed, in integer math and capped at 100. For
                ' example, 30 GB × 100 \ 120 GB = 25. The step is skipped when the total is zero,
                ' as when no chosen drive was ready.
                Dim yuzde As Integer = CInt(Math.Min(100, (_toplamGecenBoyut * 100) \ _toplamSurucuBoyut))
                LblToplamilerleme.Text = $"%{yuzde}"
                TSProgres.Value = yuzde
            End If

            ' At most 150 rows per tick keeps each tick short; the rest waits for later ticks or
            ' the final drain.
            KuyruktakiDosyalariListeyeAktar(150)
        End If
    End Sub

    ''' <summary>
    ''' Moves up to maksimumSatir queued files into the grid on the UI thread. Rows are built first
    ''' and added in one AddRange call, and then the last row is selected and scrolled into view so
    ''' the newest hit shows. The found-size total grows here from each dequeued file's length. When
    ''' nothing was dequeued, the label shows the folder being scanned.
    ''' </summary>
    Private Sub KuyruktakiDosyalariListeyeAktar(maksimumSatir As Integer)
        Dim yeniSatirlar As New List(Of DataGridViewRow)
        Dim sonDosyaYolu As String = String.Empty
        Dim dosya As FileInfo = Nothing
        Dim eklenenSayisi As Integer = 0
        While eklenenSayisi < maksimumSatir AndAlso _bulunanKuyrugu.TryDequeue(dosya)
            eklenenSayisi += 1
            sonDosyaYolu = dosya.FullName
            _toplamCopBoyut += dosya.Length
            Dim yeniSatir As New DataGridViewRow
            ' Cell order is folder, name, formatted size, last write time. SatirTamYolGetir relies
            ' on the first two cells and Liste_SortCompare on the size text.
            yeniSatir.CreateCells(Liste, _
                dosya.DirectoryName, _
                dosya.Name, _
                dosya.Length.ToString("N0", System.Globalization.CultureInfo.CurrentCulture), dosya.LastWriteTime.ToString(System.Globalization.CultureInfo.CurrentCulture))
            yeniSatirlar.Add(yeniSatir)
        End While
        If yeniSatirlar.Count > 0 Then
            Liste.Rows.AddRange(yeniSatirlar.ToArray())
            Dim sonIndex As Integer = Liste.Rows.Count - 1
            Liste.ClearSelection()
            Liste.Rows(sonIndex).Selected = True
            Liste.FirstDisplayedScrollingRowIndex = sonIndex
            TSLbl.Text = $"Bulundu: {BoyuAyarla(sonDosyaYolu)}"
            Text = $"GDT {Liste.Rows.Count} dosya buldu."
            LblBilgi.Text = $"Bulunan dosya: {Liste.Rows.Count} adet Boyutu: {BoyutYazisi(_toplamCopBoyut)}"
            LblToplamBoyut.Text = BoyutYazisi(_toplamCopBoyut)
        ElseIf Not String.IsNullOrEmpty(_guncelTarananYol) Then
            TSLbl.Text = $"Taranıyor: {BoyuAyarla(_guncelTarananYol)}"
        End If
    End Sub

    ''' <summary>
    ''' Finishes a scan on the UI thread. It is reached from the Finally in Menu_Tara_Click however
    ''' the task ended. The timer stops before the final drain so no tick runs in between, and
    ''' Integer.MaxValue empties the queue completely.
    ''' </summary>
    Private Sub TaramayiTamamla()
        _tmrUiGuncelle.Stop()
        KuyruktakiDosyalariListeyeAktar(Integer.MaxValue)
        _isScanning = False
        _bitisZamani = DateTime.Now
        _zamanBilgi = SureFormatla(_bitisZamani - _baslamaZamani)
        Liste.ClearSelection()
        Label3.Text = String.Empty
        Label4.Text = String.Empty
        LblToplamilerleme.Text = "%100"
        TSProgres.Value = TSProgres.Maximum

        ' Snapshot of full paths for the report, taken before any deletion removes rows.
        _silineceklerListesi.Clear()
        For Each satir As DataGridViewRow In Liste.Rows
            _silineceklerListesi.Add(SatirTamYolGetir(satir))
        Next
        ' Copies the count for the summary and the result dialog, then zeroes the live counter.
        _toplamTarananDosyaAdediYedek = _toplamTarananDosyaAdedi
        _toplamTarananDosyaAdedi = 0
        TaramaArayuzunuHazirla(False)
        ' Guncelle re-measures the listed files on disk and replaces the running total built while
        ' rows were added.
        Guncelle()
        If Liste.Rows.Count > 0 Then
            Liste.Rows(0).Selected = True
            Menu_Sil.Enabled = True
            LblBilgi.Text = $"{Liste.Rows.Count} adet silinebilir dosya mevcut"
        Else
            Menu_Sil.Enabled = False
            LblBilgi.Text = "Liste Boş!"
        End If
        TSLbl.Text = $"Tarama{_bittiMesaji} Geçen süre: {_zamanBilgi}. Yeniden taratmak için simgeyi, temizlik için SİL'i tıklayınız."
        Text = "Gereksiz Dosya Temizleyicisi"
        Menu_Ozet.Visible = True
        System.Media.SystemSounds.Beep.Play()
    End Sub

    ''' <summary>
    ''' Toggles the controls for scan start (True) or end (False). Delete is forced off only at
    ''' start; at the end, TaramayiTamamla enables or disables it from the row count.
    ''' </summary>
    Private Sub TaramaArayuzunuHazirla(basliyor As Boolean)
        Menu_Tara.Enabled = Not basliyor
        If basliyor Then
            Menu_Sil.Enabled = False
        End If
        SurucuGuncelle.Enabled = Not basliyor
        Menu_Pause.Enabled = basliyor
        Menu_Dur.Enabled = basliyor
        Menu_Secenekler.Enabled = Not basliyor
        Menu_Ozet.Visible = False
        Me.secimlistesi.Enabled = Not basliyor
        Me.secimklasorleri.Enabled = Not basliyor
        Ayarlar.ChxBxIslematillari.Enabled = Not basliyor
        Ayarlar.ChxBxHizliTara.Enabled = Not basliyor
        Ayarlar.ChxBxGeriDonusume.Enabled = Not basliyor
        LblToplamilerleme.Visible = basliyor
        If basliyor Then
            LblBilgi.Text = "Tarama başladı..."
            _bittiMesaji = " bitti. "
            TSLbl.Text = "İşlem yapılıyor..."
            LblToplamBoyut.Text = "Henüz bir şey bulunamadı!"
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the delete task, cancelled or not. The remaining size is read
    ''' from files still listed in the grid, since SilmeIlerlemeBilgisi_Raporla removes the row of
    ''' each deleted file. The deleted size is the found size minus the remaining size, clamped at
    ''' zero; for example, 500 MB found with 120 MB still present gives 380 MB. The report, when
    ''' enabled, opens after the result dialog closes.
    ''' </summary>
    Private Sub SilmeIsleminiTamamla(baslangicAdedi As Integer, iptalEdildiMi As Boolean)
        _isDeleting = False
        Menu_Dur.Enabled = False
        Menu_Secenekler.Enabled = True
        Dim kalanBoyut As Long = 0
        For Each satir As DataGridViewRow In Liste.Rows
            Dim yol = SatirTamYolGetir(satir)
            Try
                If File.Exists(yol) Then
                    kalanBoyut += New FileInfo(yol).Length
                End If
            Catch
            End Try
        Next
        Dim silinenToplamBoyut As Long = Math.Max(0, _toplamCopBoyut - kalanBoyut)
        ' Guncelle below replaces the found total with the size left, so the report takes it here.
        Dim bulunanToplamBoyut As Long = _toplamCopBoyut

        With Sonuc.BilgiListesi
            .Rows.Clear()
            .Rows.Add("Toplam dosya", baslangicAdedi, BoyutYazisi(_toplamCopBoyut))
            .Rows.Add("Silinen", _silinenlerListesi.Count, BoyutYazisi(silinenToplamBoyut))
            .Rows.Add("Silinemeyen", _silinemeyenlerListesi.Count, BoyutYazisi(kalanBoyut))
            .Rows.Add("Hayaletler (silinemezler)", _hayaletlerListesi.Count, "Bilgi yok")
            .Rows.Add("Toplam taranan", _toplamTarananDosyaAdediYedek, "Bilgi alınmadı.")
            .Rows.Add("Tarama süresi", _zamanBilgi, String.Empty)
        End With

        ' After a cancel, the bar stays where deletion stopped.
        If Not iptalEdildiMi Then TSProgres.Value = TSProgres.Maximum
        Ayarlar.ChxBxGeriDonusume.Enabled = True
        Menu_Tara.Enabled = True
        Menu_Ozet.Visible = False
        ' The third item of the folder list turns on clearing empty temp subfolders, and only
        ' after a deletion that was not cancelled.
        If Not iptalEdildiMi AndAlso secimklasorleri.GetItemChecked(2) Then
            TempKlasorleriniSil()
        End If
        Guncelle()
        Menu_Sil.Enabled = False
        TSLbl.Text = If(iptalEdildiMi, "Temizlik kullanıcı tarafından durduruldu. Yeni tarama için Tara butonuna basınız.",
                    "Temizlik bitti. Tekrar taratmak için simgeyi tıklayınız...")
        Sonuc.ShowDialog()
        If TemizlikSonrasıRaporVerToolStripMenuItem.Checked Then
            RaporOlusturVeAc(bulunanToplamBoyut, silinenToplamBoyut, kalanBoyut)
        End If
    End Sub

    ''' <summary>
    ''' Writes a UTF-8 text report to the desktop, named from the current date and time down to the
    ''' second, then opens it with the shell's default program. The report lists the to-delete,
    ''' undeletable and deleted paths with counts and sizes; the ghost section appears only when it
    ''' is non-empty. Any failure is shown as a warning instead of being thrown.
    ''' </summary>
    Private Sub RaporOlusturVeAc(bulunanBoyut As Long, silinenBoyut As Long, silinemeyenBoyut As Long)
        Try
            Dim raporYolu = Path.Combine(
                Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory),
                $"Rapor_{DateTime.Now:ddMMyyyy_HHmmss}.txt")

            Dim satirlar As New StringBuilder()
            satirlar.AppendLine("__________---: SİLİNECEKLER : ---__________")
            For Each item As String In _silineceklerListesi
                satirlar.AppendLine(item)
            Next
            satirlar.AppendLine($"Toplam: {_silineceklerListesi.Count} adet dosya. Toplam boyut: {BoyutYazisi(bulunanBoyut)}")
            satirlar.AppendLine($"======================================================")

            satirlar.AppendLine("__________---: SİLİNEMEYENLER : ---__________")
            For Each item As String In _silinemeyenlerListesi
                satirlar.AppendLine(item)
            Next
            satirlar.AppendLine($"Toplam: {_silinemeyenlerListesi.Count} adet dosya. Toplam boyut: {BoyutYazisi(silinemeyenBoyut)}")
            satirlar.AppendLine($"======================================================")
            satirlar.AppendLine("__________---: SİLİNENLER : ---__________")
            For Each item As String In _silinenlerListesi
                satirlar.AppendLine(item)
            Next
            satirlar.AppendLine($"{_silinenlerListesi.Count} adet dosya. Toplam boyut: {BoyutYazisi(silinenBoyut)}")
            If _hayaletlerListesi.Count > 0 Then
                satirlar.AppendLine("======================================================")
                satirlar.AppendLine("__________---: HAYALETLER : ---__________")
                For Each item As String In _hayaletlerListesi
                    satirlar.AppendLine(item)
                Next
            End If
            satirlar.AppendLine("======================================================")
            satirlar.AppendLine("=====================  Rapor Sonu  ===================")
            File.WriteAllText(raporYolu, satirlar.ToString(), Encoding.UTF8)
            Process.Start(New ProcessStartInfo(raporYolu) With {.UseShellExecute = True})

        Catch ex As Exception
            MessageBox.Show($"Rapor oluşturulurken hata oluştu: {ex.Message}",
                        "Hata", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the direct subfolders of the temp path without recursion, so only empty ones are
    ''' removed. Any folder whose delete throws, such as a non-empty or locked one, is skipped.
    ''' Longer paths are tried first.
    ''' </summary>
    Private Sub TempKlasorleriniSil()
        Try
            Dim tempPath = Path.GetTempPath()
            Dim altKlasorler = Directory.GetDirectories(tempPath)
            For Each klasor In altKlasorler.OrderByDescending(Function(d) d.Length)
                Try
                    Directory.Delete(klasor, False)
                Catch
                End Try
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds a full path from the folder and name cells; both cells must hold values.
    ''' </summary>
    Private Shared Function SatirTamYolGetir(row As DataGridViewRow) As String
        Return Path.Combine(row.Cells(0).Value.ToString(), row.Cells(1).Value.ToString())
    End Function

    ''' <summary>
    ''' Refills the drive checklist with ready drives formatted NTFS, FAT32 or FAT, all checked.
    ''' Each item's text starts with the drive root, such as "C:\", which Menu_Tara_Click cuts back
    ''' out from the first three characters. This method also handles the refresh menu item.
    ''' </summary>
    Private Sub SuruculeriAl() Handles SurucuListesiGuncelle.Click
        Ayarlar.ChxBxSclnSrclr.Items.Clear()
        For Each drive As DriveInfo In DriveInfo.GetDrives()
            If drive.IsReady Then
                If drive.DriveFormat = "NTFS" OrElse
                    drive.DriveFormat = "FAT32" OrElse
                    drive.DriveFormat = "FAT" Then
                    Dim cbIndex As Integer =
                        Ayarlar.ChxBxSclnSrclr.Items.Add($"{drive.Name}   ({drive.VolumeLabel})")
                    Ayarlar.ChxBxSclnSrclr.SetItemChecked(cbIndex, True)
                End If
            End If
        Next drive
    End Sub

    Private Shared Sub TumListeyiIsaretle(checkedList As CheckedListBox,
                                           isaretli As Boolean)
        For i As Integer = 0 To checkedList.Items.Count - 1
            checkedList.SetItemChecked(i, isaretli)
        Next
    End Sub

    ''' <summary>
    ''' For each option that is checked, creates the Excel or Word application object from a fixed
    ''' COM class id. It sets the recent-files maximum to zero and then back to 20, which empties
    ''' the list and restores its length, and then quits the application. Errors are ignored, and
    ''' Finally releases the COM reference whether or not the calls succeeded.
    ''' </summary>
    Private Sub OfficeGecmisiniTemizle()
        If Ayarlar.ChxBxExcellGecmisi.Checked Then
            Dim excelApp As Excel.Application = Nothing
            Try
                excelApp =
                    CType(Activator.CreateInstance(
                        System.Runtime.InteropServices.Marshal.GetTypeFromCLSID(
                            New Guid("00024500-0000-0000-C000-000000000046"))),
                        Excel.Application)
                excelApp.RecentFiles.Maximum = 0
                excelApp.RecentFiles.Maximum = 20
                excelApp.Quit()
            Catch
            Finally
                If excelApp IsNot Nothing Then
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
                End If
            End Try
        End If

        If Ayarlar.ChxBxWordGecmisi.Checked Then
            Dim wordApp As Word.Application = Nothing
            Try
                wordApp =
                    CType(Activator.CreateInstance(
                        System.Runtime.InteropServices.Marshal.GetTypeFromCLSID(
                            New Guid("000209FF-0000-0000-C000-000000000046"))),
                        Word.Application)
                wordApp.RecentFiles.Maximum = 0
                wordApp.RecentFiles.Maximum = 20
                ' The cast to _Application is needed to call the Quit method, because Word's
                ' Application type also exposes a Quit event with the same name.
                CType(wordApp, Word._Application).Quit()
            Catch
            Finally
                If wordApp IsNot Nothing Then
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(wordApp)
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Formats bytes in binary steps of 1024, rounded to two decimals in the current culture. For
    ''' example, 1536 gives "1.5 KByte" with the culture's decimal separator, 5,242,880 gives "5
    ''' MByte", and 1023 stays "1023 Byte".
    ''' </summary>
    Public Shared Function BoyutYazisi(gelenByte As Long) As String
        If gelenByte < 1024.0 Then
            Return $"{gelenByte} Byte"
        ElseIf gelenByte < 1_048_576.0 Then
            Return $"{Math.Round((gelenByte / 1024), 2)} KByte"
        ElseIf gelenByte < 1_073_741_824.0 Then
            Return $"{Math.Round((gelenByte / 1024 / 1024), 2)} MByte"
        Else
            Return $"{Math.Round((gelenByte / 1024 / 1024 / 1024), 2)} GByte"
        End If
    End Function

    ''' <summary>
    ''' Shortens a path for the status label by replacing its middle with five dots until it fits
    ''' the room beside the progress bar. For example, a 30-character text gives sabit = (30 - 7) \
    ''' 2 = 11 and becomes 11 + 5 + 11 = 27 characters; each pass removes two or three. It stops at
    ''' 12 characters even if still too wide, and returns the text unchanged when the window is not
    ''' in normal state or the room is 20 pixels or less.
    ''' </summary>
    Private Function BoyuAyarla(gelen As String) As String
        Dim yazi As String = gelen
        Dim maxGenislik As Integer = Panel4.Width - TSProgres.Width - 60
        If maxGenislik <= 20 OrElse WindowState <> FormWindowState.Normal Then Return yazi
        While TextRenderer.MeasureText(yazi, TSLbl.Font).Width > maxGenislik AndAlso yazi.Length > 12
            Dim sabit As Integer = (yazi.Length - 7) \ 2
            yazi = yazi.Substring(0, sabit) & "....." & yazi.Substring(yazi.Length - sabit)
        End While
        Return yazi
    End Function

    ''' <summary>
    ''' Linear estimate from the progress bar: the seconds per percent so far times the percent
    ''' left. For example, 40 s elapsed at 20 % is 2 s per percent, so 80 % left gives 160 s, shown
    ''' as "2 dk 40 sn". The first two seconds and a zero bar show a placeholder, which also avoids
    ''' dividing by zero, and at least one second is reported.
    ''' </summary>
    Private Function SureTahmini() As String
        Dim gecenSaniye = (DateTime.Now - _baslamaZamani).TotalSeconds
        If gecenSaniye <= 2 OrElse Me.TSProgres.Value <= 0 Then
            Return "Hesaplanıyor..."
        Else
            Dim birYuzdeSaniye = gecenSaniye / Me.TSProgres.Value
            Dim kalanSaniye = Math.Max(1, CInt((100 - Me.TSProgres.Value) * birYuzdeSaniye))
            Return $" Kalan: {SureFormatla(TimeSpan.FromSeconds(kalanSaniye))}"
        End If
    End Function

    Private Function GecenZaman() As String
        Return $"Geçen zaman: {SureFormatla(DateTime.Now - _baslamaZamani)}"
    End Function

    ''' <summary>
    ''' Joins only the non-zero hour, minute and second parts, and zero gives "0 sn". For example,
    ''' 3725 s gives "1 sa 2 dk 5 sn" and 120 s gives "2 dk". Days are never shown, because only the
    ''' Hours component is read.
    ''' </summary>
    Private Shared Function SureFormatla(ts As TimeSpan) As String
        Dim parcalar As New List(Of String)(3)
        If ts.Hours > 0 Then parcalar.Add($"{ts.Hours} sa")
        If ts.Minutes > 0 Then parcalar.Add($"{ts.Minutes} dk")
        If ts.Seconds > 0 OrElse parcalar.Count = 0 Then parcalar.Add($"{ts.Seconds} sn")
        Return String.Join(" ", parcalar)
    End Function

    ''' <summary>
    ''' Recomputes the found size by reading each listed file from disk, counting only files that
    ''' still exist, then refreshes the labels and the title. It runs after a scan, after removals
    ''' from the list and after deletion, so the size shown matches what is left. An empty list
    ''' disables delete.
    ''' </summary>
    Private Sub Guncelle()
        Dim yeniToplam As Long = 0
        For Each satir As DataGridViewRow In Liste.Rows
            Dim yol = SatirTamYolGetir(satir)
            Try
                If File.Exists(yol) Then
                    yeniToplam += New FileInfo(yol).Length
                End If
            Catch
            End Try
        Next
        _toplamCopBoyut = yeniToplam
        Dim yeniBoyutYazisi = BoyutYazisi(_toplamCopBoyut)
        LblBilgi.Text = $"Bulunan dosya: {Liste.Rows.Count} adet Boyutu: {yeniBoyutYazisi}"
        LblToplamBoyut.Text = yeniBoyutYazisi
        Text = $"GDT {Liste.Rows.Count} dosya buldu."
        If Liste.Rows.Count = 0 Then Menu_Sil.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows memory use as 100 minus free bytes × 100 \ total, computed in unsigned integer math.
    ''' For example, 4 GB free of 16 GB gives 25 free, a bar of 75 and the label "%25 boş". The bar
    ''' value is clamped to 0..100.
    ''' </summary>
    Private Sub TimeRam_Tick(sender As Object, e As EventArgs) Handles TimeRam.Tick
        Dim toplamRam As ULong = My.Computer.Info.TotalPhysicalMemory
        Dim bosRam As ULong = My.Computer.Info.AvailablePhysicalMemory

        If toplamRam > 0 Then
            Dim kullanimYuzde As Integer = 100 - CInt((bosRam * 100UL) \ toplamRam)
            PBRam.Value = Math.Max(0, Math.Min(100, kullanimYuzde))
            LBLRam.Text = $"%{100 - PBRam.Value} boş"
        End If
    End Sub

    ''' <summary>
    ''' Restyles the item for its current Checked state and saves both settings at once.
    ''' </summary>
    Private Sub AcilistaGuncellemeKontrolYapToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles AcilistaGuncellemeKontrolYapToolStripMenuItem.Click
        MenuSecimGorunumunuGuncelle(AcilistaGuncellemeKontrolYapToolStripMenuItem)
        AyarlariRegistryeKaydet()
    End Sub

    Private Sub TemizlikSonrasıRaporVerToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles TemizlikSonrasıRaporVerToolStripMenuItem.Click
        MenuSecimGorunumunuGuncelle(TemizlikSonrasıRaporVerToolStripMenuItem)
        AyarlariRegistryeKaydet()
    End Sub

    ''' <summary>
    ''' Checked items get a light blue background and a bold font; unchecked ones return to the
    ''' default back color and a regular font. A new Font is created each time because a Font's
    ''' style cannot be changed in place.
    ''' </summary>
    Private Shared Sub MenuSecimGorunumunuGuncelle(item As ToolStripMenuItem)
        If item.Checked Then
            item.BackColor = Color.FromArgb(210, 235, 255)
            item.Font = New Font(item.Font, FontStyle.Bold)
        Else
            item.BackColor = Color.Empty
            item.Font = New Font(item.Font, FontStyle.Regular)
        End If
    End Sub

    ''' <summary>
    ''' Starts a scan unless one is already running or a deletion is in progress. State is reset
    ''' first: the UI is locked, a new cancellation source is made, pause is cleared, counters and
    ''' sets are zeroed, and the grid and queue are emptied. Roots are then gathered, special
    ''' folders first and then ready drives, and rule sets are built from the checklists. The walk
    ''' runs on a pool thread while the timer feeds the grid, and Finally always ends in
    ''' TaramayiTamamla.
    ''' </summary>
    Private Async Sub Menu_Tara_Click(sender As Object, e As EventArgs) Handles Menu_Tara.Click
        If _isScanning OrElse _isDeleting Then Exit Sub
        TaramaArayuzunuHazirla(True)

        _ctsTarama = New CancellationTokenSource
        _pauseEvent.Set()
        _isPaused = False

        _isScanning = True
        _baslamaZamani = DateTime.Now
        _toplamCopBoyut = 0
        _toplamGecenBoyut = 0
        _toplamSurucuBoyut = 0
        _toplamTarananDosyaAdedi = 0

        _ozelKlasorler.Clear()
        _bulunanDosyalarSet.Clear()

        Liste.Rows.Clear()
        LbxKlasorler.Items.Clear()

        ' The loop body is empty: the condition itself dequeues until the queue is empty,
        ' discarding leftovers from an earlier run.
        Dim dummy As FileInfo = Nothing
        Do
        Loop While _bulunanKuyrugu.TryDequeue(dummy)

        Dim sistemKlasorleri As New List(Of String)

        ' Each special folder goes into both the root list and _ozelKlasorler, trimmed the same
        ' way KlasorTaraRekursif trims. As a result, all its files are selected when it is walked
        ' as a root, and it is skipped when met inside a drive walk.
        If Ayarlar.ChxBxIslematillari.Checked Then
            Dim recentPath = Environment.GetFolderPath(Environment.SpecialFolder.Recent).TrimEnd(Path.DirectorySeparatorChar)
            sistemKlasorleri.Add(recentPath)
            _ozelKlasorler.Add(recentPath)
        End If

        If Ayarlar.ChxBxWindowsGecmisi.Checked Then
            Dim cookiesPath = Environment.GetFolderPath(Environment.SpecialFolder.Cookies).TrimEnd(Path.DirectorySeparatorChar)
            sistemKlasorleri.Add(cookiesPath)
            _ozelKlasorler.Add(cookiesPath)
        End If
        If Ayarlar.ChxBxTemp.Checked Then
            Dim tempPath = Path.GetTempPath().TrimEnd(Path.DirectorySeparatorChar)
            sistemKlasorleri.Add(tempPath)
            _ozelKlasorler.Add(tempPath)
        End If
        ' Office history is cleared here on the UI thread, before the scan task starts.
        OfficeGecmisiniTemizle()
        For Each item In Ayarlar.ChxBxSclnSrclr.CheckedItems
            ' The first three characters of the item text are the drive root; for example, "C:\
            ' (System)" gives "C:\". Used bytes (total minus free) of each ready drive are added
            ' to the progress denominator, and drives that fail are left out.
            Dim driveLetter = item.ToString().Substring(0, 3)
            Try
                Dim di As New DriveInfo(driveLetter)
                If di.IsReady Then
                    _toplamSurucuBoyut += (di.TotalSize - di.TotalFreeSpace)
                    sistemKlasorleri.Add(driveLetter)
                End If
            Catch
            End Try
        Next
        ' Checked blacklist names and extensions become case-insensitive sets. Each extension item
        ' is normalised to one leading dot, so "tmp" and ".tmp" both give ".tmp", which matches
        ' FileInfo.Extension.
        Dim karaListeDosyalar = New HashSet(Of String)(
                Me.ChxbxKaralistedosya.CheckedItems.Cast(Of Object)().
                Select(Function(x) x.ToString().ToLowerInvariant()),
                StringComparer.OrdinalIgnoreCase)
        Dim hedefUzantilar = New HashSet(Of String)(
                Me.secimlistesi.CheckedItems.Cast(Of Object)().
                Select(Function(x) "." & x.ToString().TrimStart("."c).ToLowerInvariant()),
                StringComparer.OrdinalIgnoreCase)
        Dim hizliTara = Ayarlar.ChxBxHizliTara.Checked
        Dim hizliIstisnaKlasorleri As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        ' Fast scan excludes the program, Windows and common application data folders, plus System
        ' Volume Information and ProgramData at each ready drive root. Empty or missing
        ' environment values are skipped, and duplicates collapse in the set.
        If hizliTara Then
            Dim osProgramFilesW6432 = Environment.GetEnvironmentVariable("ProgramW6432")
            Dim osProgramFilesX86 = Environment.GetEnvironmentVariable("ProgramFiles(x86)")
            Dim osProgramFiles = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            Dim osProgramFiles86 = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)
            Dim osWindows = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
            Dim commonAppData = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            Dim candidates() As String = {
                osProgramFilesW6432,
                osProgramFilesX86,
                osProgramFiles,
                osProgramFiles86,
                osWindows,
                commonAppData
            }

            For Each candidate In candidates
                If Not String.IsNullOrWhiteSpace(candidate) Then
                    hizliIstisnaKlasorleri.Add(candidate.TrimEnd(Path.DirectorySeparatorChar))
                End If
            Next

            For Each drive As DriveInfo In DriveInfo.GetDrives()
                If drive.IsReady Then
                    ' The root "C:\" trims to "C:", giving "C:\System Volume Information", the
                    ' same form KlasorTaraRekursif produces for that folder.
                    Dim kokYol As String = drive.Name.TrimEnd(Path.DirectorySeparatorChar)
                    hizliIstisnaKlasorleri.Add($"{kokYol}\System Volume Information")
                    hizliIstisnaKlasorleri.Add($"{kokYol}\ProgramData")
                End If
            Next
        End If

        _guncelTarananYol = "Tarama başlatılıyor..."
        _tmrUiGuncelle.Start()

        Try
            ' The walk captures the sets built above and the shared token. Roots are walked in
            ' order, special folders before drives, and a cancel stops the loop before the next
            ' root.
            Await Task.Run(Sub()
                               For Each baslangicDizin As String In sistemKlasorleri
                                   If _ctsTarama.Token.IsCancellationRequested Then Exit For
                                   Dim dirNormalized = baslangicDizin.TrimEnd(Path.DirectorySeparatorChar)
                                   Dim ozelKlasorMu = _ozelKlasorler.Contains(dirNormalized)

                                   KlasorTaraRekursif(baslangicDizin,
                               ozelKlasorMu,
                               hizliTara,
                               hizliIstisnaKlasorleri,
                               karaListeDosyalar,
                               hedefUzantilar,
                               _ctsTarama.Token)
                               Next
                           End Sub)
        Catch ex As OperationCanceledException
            ' Sets the stopped wording when cancellation surfaces as an exception; a walk that
            ' returns quietly on cancel gets this text from Menu_Dur_Click.
            _bittiMesaji = " durduruldu. "
        Finally
            TaramayiTamamla()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread because the Progress object was created there. A success drops the
    ''' path from the set and removes its row if the row is still attached to a grid. A failure only
    ''' changes the status text and leaves the row, which then counts toward the remaining size in
    ''' the summary.
    ''' </summary>
    Private Sub SilmeIlerlemeBilgisi_Raporla(bilgi As SilmeIlerlemeBilgisi)
        TSProgres.Value = bilgi.Yuzde
        If bilgi.Basarili Then
            TSLbl.Text = $"Silindi: {BoyuAyarla(bilgi.DosyaYolu)}"
            _bulunanDosyalarSet.Remove(bilgi.DosyaYolu)
            If bilgi.SatirReferansi IsNot Nothing AndAlso bilgi.SatirReferansi.DataGridView IsNot Nothing Then
                Liste.Rows.Remove(bilgi.SatirReferansi)
            End If
        Else
            TSLbl.Text = $"Silinemedi: {BoyuAyarla(bilgi.DosyaYolu)}"
        End If
    End Sub

    ''' <summary>
    ''' Message passed from the delete task to the UI: the path, the percent done, whether the file
    ''' was deleted, and the grid row to remove.
    ''' </summary>
    Private Class SilmeIlerlemeBilgisi
        Public Property DosyaYolu As String
        Public Property Yuzde As Integer
        Public Property Basarili As Boolean
        Public Property SatirReferansi As DataGridViewRow
    End Class
    ''' <summary>
    ''' Asks for confirmation only when the list is non-empty and nothing is running, since OrElse
    ''' stops at the first true check. Paths and rows are copied on the UI thread first, so the
    ''' background loop never reads the grid. Each file ends up as deleted, ghost or undeletable,
    ''' and every outcome is reported through IProgress. Finally hands over to SilmeIsleminiTamamla
    ''' even after a cancel or an error.
    ''' </summary>
    Private Async Sub Menu_Sil_Click(sender As Object, e As EventArgs) Handles Menu_Sil.Click
        If Liste.Rows.Count = 0 OrElse
       _isScanning OrElse
       _isDeleting OrElse
       MessageBox.Show("Listedeki dosyalar silinsin mi?", "Silmekten emin misiniz?",
       MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        _isDeleting = True
        Ayarlar.ChxBxGeriDonusume.Enabled = False
        Menu_Sil.Enabled = False
        Menu_Tara.Enabled = False
        Menu_Secenekler.Enabled = False
        Menu_Dur.Enabled = True
        LblToplamilerleme.Visible = False

        _silinenlerListesi.Clear()
        _silinemeyenlerListesi.Clear()
        _hayaletlerListesi.Clear()
        ' The recycle-bin choice is read once before the task starts, and its checkbox stays
        ' disabled while deletion runs.
        Dim geriDonusumeMi As Boolean = Ayarlar.ChxBxGeriDonusume.Checked
        Dim silinecekler As New List(Of Tuple(Of String, DataGridViewRow))(Liste.Rows.Count)
        For Each satir As DataGridViewRow In Liste.Rows
            silinecekler.Add(Tuple.Create(SatirTamYolGetir(satir), satir))
        Next
        Dim toplamSilinecekSayisi = silinecekler.Count
        Dim tamamlanan = 0
        _ctsSilme = New CancellationTokenSource
        Dim progresRaporlayici As IProgress(Of SilmeIlerlemeBilgisi) = New Progress(Of SilmeIlerlemeBilgisi)(AddressOf SilmeIlerlemeBilgisi_Raporla)
        Try
            Await Task.Run(Sub()
                               For Each ogeBilgisi As Tuple(Of String, DataGridViewRow) In silinecekler
                                   If _ctsSilme.Token.IsCancellationRequested Then Exit For
                                   Dim dosyaYolu = ogeBilgisi.Item1
                                   Dim satirRef = ogeBilgisi.Item2
                                   tamamlanan += 1
                                   ' Percent of items handled, with a Long product so the
                                   ' multiplication cannot overflow. For example, 3 of 8 gives 300
                                   ' \ 8 = 37.
                                   Dim yuzde As Integer = CInt((tamamlanan * 100L) \ toplamSilinecekSayisi)
                                   Dim basarili = False

                                   Try
                                       ' A path already gone before its turn is a ghost. A delete
                                       ' that throws is checked again: it counts as a ghost if the
                                       ' file vanished anyway and as undeletable if it is still
                                       ' there.
                                       If File.Exists(dosyaYolu) Then
                                           If geriDonusumeMi Then
                                               ' Recycling goes through the VisualBasic FileSystem
                                               ' helper, which shows only error dialogs; otherwise
                                               ' the file is deleted permanently.
                                               FileIO.FileSystem.DeleteFile(
                                               dosyaYolu, FileIO.UIOption.OnlyErrorDialogs,
                                               FileIO.RecycleOption.SendToRecycleBin)
                                           Else
                                               File.Delete(dosyaYolu)
                                           End If
                                           _silinenlerListesi.Add(dosyaYolu)
                                           basarili = True
                                       Else
                                           _hayaletlerListesi.Add(dosyaYolu)
                                           basarili = False
                                       End If
                                   Catch
                                       If Not File.Exists(dosyaYolu) Then
                                           _hayaletlerListesi.Add(dosyaYolu)
                                           basarili = False
                                       Else
                                           _silinemeyenlerListesi.Add(dosyaYolu)
                                       End If
                                   End Try
                                   progresRaporlayici.Report(New SilmeIlerlemeBilgisi With {
                                                             .DosyaYolu = dosyaYolu,
                                                             .Yuzde = yuzde,
                                                             .Basarili = basarili,
                                                             .SatirReferansi = satirRef})
                               Next
                           End Sub)
        Finally
            Dim iptal As Boolean = _ctsSilme.Token.IsCancellationRequested
            SilmeIsleminiTamamla(toplamSilinecekSayisi, iptal)
        End Try
    End Sub

    Private Async Sub GuncellemeleriKontrolEtToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles GuncellemeleriKontrolEtToolStripMenuItem.Click
        Await CheckForUpdatesAsync(False, True)
    End Sub

    ''' <summary>
    ''' Asks the update endpoint about the current version and returns True only when it reports a
    ''' newer one. sessizMod hides the busy cursor and the error, refusal and up-to-date dialogs,
    ''' but the newer-version dialog shows in both modes. Network failure, timeout, bad JSON and any
    ''' other exception are each caught, set a status text and return False.
    ''' </summary>
    Public Async Function CheckForUpdatesAsync(sessizMod As Boolean, Optional guncelIseBildir As Boolean = True) As Task(Of Boolean)
        Dim eskiImlec = Me.Cursor
        If Not sessizMod Then
            Me.Cursor = Cursors.WaitCursor
            TSLbl.Text = "Güncellemeler kontrol ediliyor..."
        End If
        Try
            ' The product version text is cut at its first space, so "1.2.0 beta" gives "1.2.0",
            ' and the result is sent escaped as the versiyon query value.
            Dim suankiVersiyon As String = Application.ProductVersion.Split(
        New Char() {" "c})(0).Trim()
            Dim isteUrl = GuncellemeSunucuUrl & "?versiyon=" & Uri.EscapeDataString(suankiVersiyon)
            Dim guncellemeBilgisi As GuncellemeYanitModel = Nothing
            Using istemci As New HttpClient()
                ' With a 15 s timeout, expiry surfaces as TaskCanceledException, which is handled
                ' below as a timeout.
                istemci.Timeout = TimeSpan.FromSeconds(15)
                istemci.DefaultRequestHeaders.UserAgent.ParseAdd("GDT-Updater/1.0")
                Dim jsonYanit As String = Await istemci.GetStringAsync(isteUrl)
                Dim serileyici As New DataContractJsonSerializer(GetType(GuncellemeYanitModel))
                Using akim As New MemoryStream(Encoding.UTF8.GetBytes(jsonYanit))
                    guncellemeBilgisi = TryCast(serileyici.ReadObject(akim), GuncellemeYanitModel)
                End Using
            End Using
            ' A null result from the serializer is turned into a SerializationException so it
            ' takes the invalid-response branch.
            If guncellemeBilgisi Is Nothing Then
                Throw New SerializationException("Sunucudan boş veya geçersiz JSON yanıtı alındı.")
            End If
            If guncellemeBilgisi.Hata Then
                If Not sessizMod Then
                    MessageBox.Show(
                "Sunucu isteği reddetti:" & vbCrLf & If(guncellemeBilgisi.Mesaj, String.Empty),
                "Güncelleme Kontrolü",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning)
                End If
                Return False
            End If
            If guncellemeBilgisi.Guncel Then
                If guncelIseBildir AndAlso Not sessizMod Then
                    MessageBox.Show(
                "Yazılımınız güncel." & vbCrLf & vbCrLf &
                "Mevcut sürüm : v" & suankiVersiyon,
                "Güncelleme Kontrolü",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information)
                End If
                TSLbl.Text = $"Güncelleme: Güncel (v{suankiVersiyon})"
                Return False
            End If
            Dim sunucuVersiyon = If(guncellemeBilgisi.Versiyon, String.Empty)
            Dim indirmeLink = If(guncellemeBilgisi.Link, String.Empty)
            Dim yenilikMesajı = If(guncellemeBilgisi.Mesaj, String.Empty)
            Dim zorunlu = guncellemeBilgisi.Zorunlu
            Dim yayinTarihi = If(guncellemeBilgisi.Tarih, String.Empty)
            TSLbl.Text = $"Güncelleme: Yeni sürüm mevcut (v{sunucuVersiyon})"
            Dim mesajMetni As String =
        "⚠ YENİ SÜRÜM MEVCUT ⚠" & vbCrLf & vbCrLf &
        "Sizin sürümünüz : v" & suankiVersiyon & "  ← eski" & vbCrLf &
        "Sunucudaki sürüm : v" & sunucuVersiyon & "  ← yeni" & vbCrLf
            If zorunlu Then
                mesajMetni &= vbCrLf & "🔴 BU GÜNCELLEME ZORUNLUDUR." & vbCrLf & "Devam etmek için indirmeniz gerekir."
            End If
            If Not String.IsNullOrEmpty(yenilikMesajı) Then
                ' Each line of the server message becomes a bullet: CRLF breaks are replaced
                ' first, then any remaining bare LF breaks.
                mesajMetni &= vbCrLf & vbCrLf & "Yenilikler:" & vbCrLf &
                          "• " & yenilikMesajı.Replace(vbCrLf, vbCrLf & "• ").Replace(vbLf, vbCrLf & "• ")
            End If
            If Not String.IsNullOrEmpty(yayinTarihi) Then
                mesajMetni &= vbCrLf & vbCrLf & "Yayın tarihi: " & yayinTarihi
            End If
            mesajMetni &= vbCrLf & vbCrLf & "İndirme sayfasını açmak ister misiniz?"
            ' A mandatory update uses OK/Cancel with a warning icon, and other updates use Yes/No
            ' with a question icon. The check below accepts only the matching positive button.
            Dim butonlar As MessageBoxButtons = If(
        zorunlu,
        MessageBoxButtons.OKCancel,
        MessageBoxButtons.YesNo)
            Dim ikon As MessageBoxIcon = If(
        zorunlu, MessageBoxIcon.Warning,
        MessageBoxIcon.Question)
            Dim baslik As String = If(zorunlu, "ZORUNLU GÜNCELLEME", "Güncelleme Mevcut")

            Dim secim As DialogResult =
        MessageBox.Show(mesajMetni, baslik, butonlar, ikon)
            If (zorunlu AndAlso secim = DialogResult.OK) OrElse
           (Not zorunlu AndAlso secim = DialogResult.Yes) Then
                Dim indirmeUri As Uri = Nothing
                ' Only an absolute http or https link is opened, through the shell's default
                ' handler. When a mandatory update's link opens, the application exits; if the
                ' link cannot be opened, the error is shown instead.
                If Not String.IsNullOrEmpty(indirmeLink) AndAlso
                   Uri.TryCreate(indirmeLink, UriKind.Absolute, indirmeUri) AndAlso
                   (indirmeUri.Scheme = Uri.UriSchemeHttps OrElse indirmeUri.Scheme = Uri.UriSchemeHttp) Then
                    Try
                        Process.Start(New ProcessStartInfo(indirmeUri.AbsoluteUri) With {.UseShellExecute = True})
                        TSLbl.Text = $"Güncelleme indiriliyor (v{sunucuVersiyon})"
                        If zorunlu Then
                            Application.Exit()
                        End If
                    Catch ex As Exception
                        MessageBox.Show(
                    "İndirme bağlantısı açılamadı:" & vbCrLf & ex.Message,
                    "Hata",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning)
                    End Try
                End If
            End If
            ' True means a newer version was reported, whatever the user chose.
            Return True

        Catch ex As HttpRequestException
            If Not sessizMod Then
                MessageBox.Show(
            "Güncelleme sunucusuna bağlanılamadı." & vbCrLf & vbCrLf &
            "İnternet bağlantınızı kontrol edin.",
            "Bağlantı Hatası",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning)
            End If
            TSLbl.Text = "Güncelleme: Bağlantı hatası"
            Return False
        Catch ex As TaskCanceledException
            If Not sessizMod Then
                MessageBox.Show(
            "Güncelleme sunucusu yanıt vermedi. Daha sonra tekrar deneyin.",
            "Zaman Aşımı",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning)
            End If
            TSLbl.Text = "Güncelleme: Zaman aşımı"
            Return False

        Catch ex As SerializationException
            If Not sessizMod Then
                MessageBox.Show(
            "Sunucudan geçersiz yanıt alındı.",
            "Sunucu Yanıt Hatası",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning)
            End If
            TSLbl.Text = "Güncelleme: Geçersiz yanıt"
            Return False

        Catch ex As Exception
            If Not sessizMod Then
                MessageBox.Show(
            "Güncelleme kontrolü sırasında hata:" & vbCrLf & ex.Message,
            "Hata",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)
            End If
            TSLbl.Text = "Güncelleme: Hata"
            Return False

        Finally
            ' The cursor was changed only when not silent, so it is restored under the same
            ' condition.
            If Not sessizMod Then Me.Cursor = eskiImlec
        End Try
    End Function
    ''' <summary>
    ''' Data contract for the server's JSON, with members mapped to lowercase keys. Missing booleans
    ''' read as False and missing strings as Nothing, which the caller covers with If.
    ''' </summary>
    <DataContract>
    Private Class GuncellemeYanitModel
        <DataMember(Name:="hata")>
        Public Property Hata As Boolean
        <DataMember(Name:="guncel")>
        Public Property Guncel As Boolean

        <DataMember(Name:="versiyon")>
        Public Property Versiyon As String

        <DataMember(Name:="link")>
        Public Property Link As String

        <DataMember(Name:="mesaj")>
        Public Property Mesaj As String

        <DataMember(Name:="zorunlu")>
        Public Property Zorunlu As Boolean

        <DataMember(Name:="tarih")>
        Public Property Tarih As String
    End Class

    ''' <summary>
    ''' Removes the selected rows from the list, the dedupe set and the report's to-delete list; it
    ''' does nothing while a scan or deletion runs. The selection is copied with ToList first
    ''' because removing rows changes SelectedRows during the loop.
    ''' </summary>
    Private Sub ListedenCikar_Click(sender As Object, e As EventArgs) Handles ListedenCikar.Click
        If Liste.SelectedRows.Count = 0 OrElse _isScanning OrElse _isDeleting Then Exit Sub
        For Each satir As DataGridViewRow In Liste.SelectedRows.Cast(Of DataGridViewRow).ToList()
            _bulunanDosyalarSet.Remove(SatirTamYolGetir(satir))
            _silineceklerListesi.Remove(SatirTamYolGetir(satir))
            Liste.Rows.Remove(satir)
        Next
        Guncelle()
    End Sub

    Private Sub DosyayıGösterToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles DosyayıGösterToolStripMenuItem.Click
        For Each satir As DataGridViewRow In Liste.SelectedRows
            Try
                ' Explorer's /select switch opens the folder with the file highlighted, and the
                ' path is quoted so spaces survive.
                Process.Start("explorer.exe", $"/select,""{SatirTamYolGetir(satir)}""")
            Catch
            End Try
        Next
    End Sub

    Private Sub BilgiToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles BilgiToolStripMenuItem.Click
        If Liste.SelectedRows.Count = 0 Then Exit Sub
        Dim dosyaYollari = Liste.SelectedRows.Cast(Of DataGridViewRow)().
        Select(Function(satir) SatirTamYolGetir(satir))
        MessageBox.Show(String.Join(Environment.NewLine, dosyaYollari),
                    "Seçili Dosya Yolları",
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' The size column holds culture-formatted text with group separators, which would sort as
    ''' strings. Here both cells are reduced to their digits and compared as numbers; for example,
    ''' "1.024" and "999" become 1024 and 999, so 999 sorts first. Other columns keep default
    ''' sorting.
    ''' </summary>
    Private Sub Liste_SortCompare(sender As Object,
                                   e As DataGridViewSortCompareEventArgs) Handles Liste.SortCompare
        If e.Column.Index = DosyaBoyut.Index Then
            Dim boyut1 As Long = SayiYap(If(e.CellValue1?.ToString(), "0"))
            Dim boyut2 As Long = SayiYap(If(e.CellValue2?.ToString(), "0"))
            e.SortResult = boyut1.CompareTo(boyut2)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps only digit characters and parses them; an empty or unparsable result leaves 0.
    ''' </summary>
    Private Shared Function SayiYap(gelen As String) As Long
        Dim sonuc As Long
        Long.TryParse(New String(gelen.Where(Function(c) Char.IsDigit(c)).ToArray()), sonuc)
        Return sonuc
    End Function

    Private Sub Menu_DaimaUstte_CheckStateChanged(sender As Object, e As EventArgs) _
        Handles Menu_DaimaUstte.CheckStateChanged
        Me.TopMost = Menu_DaimaUstte.Checked
    End Sub

    Private Sub Menu_Kucult_Click(sender As Object, e As EventArgs) Handles Menu_Kucult.Click,
    BtnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Sets the stop wording before cancelling and wakes a paused worker so it can see the cancel.
    ''' Both sources are cancelled, which stops whichever task is running.
    ''' </summary>
    Private Sub Menu_Dur_Click(sender As Object, e As EventArgs) Handles Menu_Dur.Click
        _bittiMesaji = " durduruldu. "
        _pauseEvent.Set()
        _ctsTarama?.Cancel()
        _ctsSilme?.Cancel()
    End Sub

    ''' <summary>
    ''' Works only during a scan: it toggles pause, resetting the event to block the worker or
    ''' setting it to release it, and swaps the button image.
    ''' </summary>
    Private Sub Menu_Pause_Click(sender As Object, e As EventArgs) Handles Menu_Pause.Click
        If _isScanning Then
            _isPaused = Not _isPaused
            If _isPaused Then
                _pauseEvent.Reset()
                Menu_Pause.Image = My.Resources.contineu
                TSLbl.Text = "Tarama duraklatıldı..."
            Else
                _pauseEvent.Set()
                Menu_Pause.Image = My.Resources.Pause
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts listed files by extension group for the summary. A file can fall in more than one
    ''' group, such as a .bak file counted both in its own group and in the process-waste group, so
    ''' the groups can add up to more than the row count; the others figure is clamped at zero. For
    ''' example, 10 rows of which 4 are .bak give 8 counted and 2 others.
    ''' </summary>
    Private Sub Menu_Ozet_Click(sender As Object, e As EventArgs) Handles Menu_Ozet.Click
        Dim sayilar As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase) From
        {
            {"bak", 0},
            {"islematik", 0},
            {"gid", 0},
            {"dwl", 0},
            {"chk", 0},
            {"err", 0},
            {"wer", 0},
            {"dvdolar", 0},
            {"3dolar", 0},
            {"dmp", 0},
            {"thumbs", 0}
        }
        For Each satir As DataGridViewRow In Liste.Rows
            Dim dosyaAd = satir.Cells(1).Value.ToString().ToLowerInvariant()
            Dim uzanti = Path.GetExtension(dosyaAd)
            If uzanti = ".bak" Then sayilar("bak") += 1
            If New String() {".temp", ".tmp", ".bak", ".old", ".db$", ".nch"}.Contains(uzanti) Then sayilar("islematik") += 1
            If uzanti = ".gid" Then sayilar("gid") += 1
            If New String() {".dwl", ".dwl1", ".dwl2"}.Contains(uzanti) Then sayilar("dwl") += 1
            If uzanti = ".chk" Then sayilar("chk") += 1
            If uzanti = ".err" Then sayilar("err") += 1
            If uzanti = ".wer" Then sayilar("wer") += 1
            If uzanti = ".dv$" Then sayilar("dvdolar") += 1
            If uzanti = ".$$$" Then sayilar("3dolar") += 1
            If uzanti = ".dmp" Then sayilar("dmp") += 1
            ' This group matches when the lower-cased name contains the text, not by extension.
            If dosyaAd.Contains("thumbs.db") Then sayilar("thumbs") += 1
        Next
        Dim topBilinen As Integer = sayilar.Values.Sum()
        Dim digerAtillar As Integer = Math.Max(0, Liste.Rows.Count - topBilinen)
        MessageBox.Show(
        $"*.bak dosyaları: {sayilar("bak")} adet" & Environment.NewLine &
        $"İşlem atıkları: {sayilar("islematik")} adet" & Environment.NewLine &
        $".gid dosyaları: {sayilar("gid")} adet" & Environment.NewLine &
        $".dwl dosyaları: {sayilar("dwl")} adet" & Environment.NewLine &
        $".chk dosyaları: {sayilar("chk")} adet" & Environment.NewLine &
        $".err dosyaları: {sayilar("err")} adet" & Environment.NewLine &
        $".wer dosyaları: {sayilar("wer")} adet" & Environment.NewLine &
        $".dv$ dosyaları: {sayilar("dvdolar")} adet" & Environment.NewLine &
        $".$$$ dosyaları: {sayilar("3dolar")} adet" & Environment.NewLine &
        $".dmp dosyaları: {sayilar("dmp")} adet" & Environment.NewLine &
        $"thumbs.db dosyaları: {sayilar("thumbs")} adet" & Environment.NewLine &
        $"Diğer atıllar: {digerAtillar} adet" & Environment.NewLine &
        $"Toplam taranan: {_toplamTarananDosyaAdediYedek} dosya" & Environment.NewLine &
        $"Geçen zaman: {_zamanBilgi}",
        "TARAMA ÖZETİ",
        MessageBoxButtons.OK,
        MessageBoxIcon.Information)
    End Sub

    Private Sub Menu_Kunye_Click(sender As Object, e As EventArgs) Handles Menu_Kunye.Click,
    BtnInfo.Click
        Hakkinda.ShowDialog()
    End Sub

    ''' <summary>
    ''' Options open only when no scan or deletion is running.
    ''' </summary>
    Private Sub Menu_Secenekler_Click(sender As Object, e As EventArgs) _
        Handles Menu_Secenekler.Click
        If _isScanning OrElse _isDeleting Then Exit Sub
        Ayarlar.ShowDialog()
    End Sub

    ''' <summary>
    ''' Cancels running tasks before closing; FormClosing then saves the settings.
    ''' </summary>
    Private Sub Menu_Cik_Click(sender As Object, e As EventArgs) Handles Menu_Cik.Click,
    BtnClose.Click
        _tmrUiGuncelle.Stop()
        _ctsTarama?.Cancel()
        _ctsSilme?.Cancel()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens a fixed web address in the default browser through the shell.
    ''' </summary>
    Private Sub WebSayfamızıZiyaretEdinizToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles WebSayfamızıZiyaretEdinizToolStripMenuItem.Click
        Process.Start(New ProcessStartInfo("https://www.vendor.example") With {.UseShellExecute = True})
    End Sub

    ''' <summary>
    ''' Opens another fixed address the same way; this handler is also bound to the advert picture.
    ''' </summary>
    Private Sub SponsorWebSayfasıToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles SponsorWebSayfasıToolStripMenuItem.Click, PbxReklam.Click
        Process.Start(New ProcessStartInfo("https://www.sponsor.example") With {.UseShellExecute = True})
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the form, grid and menu: F1 opens the about box, Enter or F2 scans, P
    ''' pauses, S opens options and Esc stops. Each one is guarded so it fires only in a state where
    ''' its action is allowed.
    ''' </summary>
    Private Sub AnaForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown,
    Liste.KeyDown,
    AnaMenu.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Hakkinda.ShowDialog()
            Case Keys.Enter, Keys.F2
                If Not (_isScanning OrElse _isDeleting) Then Menu_Tara.PerformClick()
            Case Keys.P
                If _isScanning Then Menu_Pause.PerformClick()
            Case Keys.S
                If Not (_isScanning OrElse _isDeleting) Then Menu_Secenekler.PerformClick()
            Case Keys.Escape
                If _isScanning OrElse _isDeleting Then Menu_Dur.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Records the cursor position inside the form when the left button goes down on the title
    ''' panel or the product label.
    ''' </summary>
    Private Sub Panel2_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel2.MouseDown,
    LblProbilgi.MouseDown
        If e.Button = MouseButtons.Left Then
            _surukleniyor = True
            _tiklananNokta = Me.PointToClient(Control.MousePosition)
        End If
    End Sub

    Private Sub Panel2_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel2.MouseMove,
    LblProbilgi.MouseMove
        ' Stops dragging if the button was released somewhere the MouseUp handlers did not see.
        ' Otherwise it moves the form so the grabbed point stays under the cursor.
        If _surukleniyor Then
            If (Control.MouseButtons And MouseButtons.Left) <> MouseButtons.Left Then
                _surukleniyor = False
            Else
                Dim ekranNoktasi As Point = Control.MousePosition
                Me.Location = New Point(ekranNoktasi.X - _tiklananNokta.X, ekranNoktasi.Y - _tiklananNokta.Y)
            End If
        End If
    End Sub

    Private Sub Panel2_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel2.MouseUp,
    LblProbilgi.MouseUp
        _surukleniyor = False
    End Sub
End Class
