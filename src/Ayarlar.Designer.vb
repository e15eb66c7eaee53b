<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ayarlar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ChxBxHizliTara = New System.Windows.Forms.CheckBox()
        Me.ChxBxSclnSrclr = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChxBxGeriDonusume = New System.Windows.Forms.CheckBox()
        Me.ChxBxBilinenler = New System.Windows.Forms.CheckBox()
        Me.ChxBxIslematillari = New System.Windows.Forms.CheckBox()
        Me.ChxBxWindowsGecmisi = New System.Windows.Forms.CheckBox()
        Me.ChxBxWordGecmisi = New System.Windows.Forms.CheckBox()
        Me.ChxBxExcellGecmisi = New System.Windows.Forms.CheckBox()
        Me.ChxBxTemp = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ChxBxHizliTara
        '
        Me.ChxBxHizliTara.AutoSize = True
        Me.ChxBxHizliTara.Checked = True
        Me.ChxBxHizliTara.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChxBxHizliTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ChxBxHizliTara.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ChxBxHizliTara.Location = New System.Drawing.Point(181, 23)
        Me.ChxBxHizliTara.Name = "ChxBxHizliTara"
        Me.ChxBxHizliTara.Size = New System.Drawing.Size(86, 21)
        Me.ChxBxHizliTara.TabIndex = 1
        Me.ChxBxHizliTara.Text = "Hızlı tara."
        Me.ChxBxHizliTara.UseVisualStyleBackColor = True
        '
        'ChxBxSclnSrclr
        '
        Me.ChxBxSclnSrclr.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChxBxSclnSrclr.CheckOnClick = True
        Me.ChxBxSclnSrclr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ChxBxSclnSrclr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChxBxSclnSrclr.FormattingEnabled = True
        Me.ChxBxSclnSrclr.Location = New System.Drawing.Point(3, 34)
        Me.ChxBxSclnSrclr.Name = "ChxBxSclnSrclr"
        Me.ChxBxSclnSrclr.Size = New System.Drawing.Size(161, 124)
        Me.ChxBxSclnSrclr.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(4, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Sürücü(leri) seçiniz"
        '
        'ChxBxGeriDonusume
        '
        Me.ChxBxGeriDonusume.AutoSize = True
        Me.ChxBxGeriDonusume.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ChxBxGeriDonusume.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ChxBxGeriDonusume.Location = New System.Drawing.Point(181, 48)
        Me.ChxBxGeriDonusume.Name = "ChxBxGeriDonusume"
        Me.ChxBxGeriDonusume.Size = New System.Drawing.Size(291, 21)
        Me.ChxBxGeriDonusume.TabIndex = 5
        Me.ChxBxGeriDonusume.Text = "Sildiklerini geri dönüşüm kutusuna gönder"
        Me.ChxBxGeriDonusume.UseVisualStyleBackColor = True
        '
        'ChxBxBilinenler
        '
        Me.ChxBxBilinenler.AutoSize = True
        Me.ChxBxBilinenler.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ChxBxBilinenler.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ChxBxBilinenler.Location = New System.Drawing.Point(181, 73)
        Me.ChxBxBilinenler.Name = "ChxBxBilinenler"
        Me.ChxBxBilinenler.Size = New System.Drawing.Size(199, 21)
        Me.ChxBxBilinenler.TabIndex = 7
        Me.ChxBxBilinenler.Text = "Bilinen çöp dosyalarını atla."
        Me.ChxBxBilinenler.UseVisualStyleBackColor = True
        '
        'ChxBxIslematillari
        '
        Me.ChxBxIslematillari.AutoSize = True
        Me.ChxBxIslematillari.Checked = True
        Me.ChxBxIslematillari.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChxBxIslematillari.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ChxBxIslematillari.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ChxBxIslematillari.Location = New System.Drawing.Point(181, 98)
        Me.ChxBxIslematillari.Name = "ChxBxIslematillari"
        Me.ChxBxIslematillari.Size = New System.Drawing.Size(144, 21)
        Me.ChxBxIslematillari.TabIndex = 9
        Me.ChxBxIslematillari.Text = "İşlem atıllarını tara."
        Me.ChxBxIslematillari.UseVisualStyleBackColor = True
        '
        'ChxBxWindowsGecmisi
        '
        Me.ChxBxWindowsGecmisi.AutoSize = True
        Me.ChxBxWindowsGecmisi.Checked = True
        Me.ChxBxWindowsGecmisi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChxBxWindowsGecmisi.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ChxBxWindowsGecmisi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ChxBxWindowsGecmisi.Location = New System.Drawing.Point(181, 125)
        Me.ChxBxWindowsGecmisi.Name = "ChxBxWindowsGecmisi"
        Me.ChxBxWindowsGecmisi.Size = New System.Drawing.Size(166, 21)
        Me.ChxBxWindowsGecmisi.TabIndex = 11
        Me.ChxBxWindowsGecmisi.Text = "Windows geçmişini sil."
        Me.ChxBxWindowsGecmisi.UseVisualStyleBackColor = True
        '
        'ChxBxWordGecmisi
        '
        Me.ChxBxWordGecmisi.AutoSize = True
        Me.ChxBxWordGecmisi.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ChxBxWordGecmisi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ChxBxWordGecmisi.Location = New System.Drawing.Point(181, 202)
        Me.ChxBxWordGecmisi.Name = "ChxBxWordGecmisi"
        Me.ChxBxWordGecmisi.Size = New System.Drawing.Size(205, 21)
        Me.ChxBxWordGecmisi.TabIndex = 14
        Me.ChxBxWordGecmisi.Text = "MS Office Word geçmişini sil"
        Me.ChxBxWordGecmisi.UseVisualStyleBackColor = True
        '
        'ChxBxExcellGecmisi
        '
        Me.ChxBxExcellGecmisi.AutoSize = True
        Me.ChxBxExcellGecmisi.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ChxBxExcellGecmisi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ChxBxExcellGecmisi.Location = New System.Drawing.Point(181, 175)
        Me.ChxBxExcellGecmisi.Name = "ChxBxExcellGecmisi"
        Me.ChxBxExcellGecmisi.Size = New System.Drawing.Size(207, 21)
        Me.ChxBxExcellGecmisi.TabIndex = 13
        Me.ChxBxExcellGecmisi.Text = "MS Office Excell geçmişini sil"
        Me.ChxBxExcellGecmisi.UseVisualStyleBackColor = True
        '
        'ChxBxTemp
        '
        Me.ChxBxTemp.AutoSize = True
        Me.ChxBxTemp.Checked = True
        Me.ChxBxTemp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChxBxTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ChxBxTemp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ChxBxTemp.Location = New System.Drawing.Point(181, 150)
        Me.ChxBxTemp.Name = "ChxBxTemp"
        Me.ChxBxTemp.Size = New System.Drawing.Size(173, 21)
        Me.ChxBxTemp.TabIndex = 12
        Me.ChxBxTemp.Text = "TEMP klasörünü boşalt"
        Me.ChxBxTemp.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(3, 172)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(161, 54)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "KAPAT"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Ayarlar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Teal
        Me.ClientSize = New System.Drawing.Size(481, 238)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ChxBxWordGecmisi)
        Me.Controls.Add(Me.ChxBxExcellGecmisi)
        Me.Controls.Add(Me.ChxBxTemp)
        Me.Controls.Add(Me.ChxBxWindowsGecmisi)
        Me.Controls.Add(Me.ChxBxIslematillari)
        Me.Controls.Add(Me.ChxBxBilinenler)
        Me.Controls.Add(Me.ChxBxGeriDonusume)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ChxBxSclnSrclr)
        Me.Controls.Add(Me.ChxBxHizliTara)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Ayarlar"
        Me.Opacity = 0.8R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ayarlar"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ChxBxHizliTara As CheckBox
    Friend WithEvents ChxBxSclnSrclr As CheckedListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ChxBxGeriDonusume As CheckBox
    Friend WithEvents ChxBxBilinenler As CheckBox
    Friend WithEvents ChxBxIslematillari As CheckBox
    Friend WithEvents ChxBxWindowsGecmisi As CheckBox
    Friend WithEvents ChxBxWordGecmisi As CheckBox
    Friend WithEvents ChxBxExcellGecmisi As CheckBox
    Friend WithEvents ChxBxTemp As CheckBox
    Friend WithEvents Button1 As Button
End Class
