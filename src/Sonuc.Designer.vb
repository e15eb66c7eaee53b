<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Sonuc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sonuc))
        Me.BilgiListesi = New System.Windows.Forms.DataGridView()
        Me.Aciklama = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToplamBoyut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bolme = New System.Windows.Forms.SplitContainer()
        Me.BtnKapat = New System.Windows.Forms.Button()
        CType(Me.BilgiListesi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bolme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bolme.Panel1.SuspendLayout()
        Me.bolme.Panel2.SuspendLayout()
        Me.bolme.SuspendLayout()
        Me.SuspendLayout()
        '
        'BilgiListesi
        '
        Me.BilgiListesi.AllowUserToAddRows = False
        Me.BilgiListesi.AllowUserToDeleteRows = False
        Me.BilgiListesi.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BilgiListesi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.BilgiListesi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BilgiListesi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Aciklama, Me.Adet, Me.ToplamBoyut})
        Me.BilgiListesi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BilgiListesi.Location = New System.Drawing.Point(0, 0)
        Me.BilgiListesi.Name = "BilgiListesi"
        Me.BilgiListesi.ReadOnly = True
        Me.BilgiListesi.RowHeadersVisible = False
        Me.BilgiListesi.RowHeadersWidth = 30
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BilgiListesi.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.BilgiListesi.RowTemplate.Height = 30
        Me.BilgiListesi.RowTemplate.ReadOnly = True
        Me.BilgiListesi.Size = New System.Drawing.Size(403, 238)
        Me.BilgiListesi.TabIndex = 2
        '
        'Aciklama
        '
        Me.Aciklama.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Aciklama.HeaderText = "Açıklama"
        Me.Aciklama.Name = "Aciklama"
        Me.Aciklama.ReadOnly = True
        Me.Aciklama.Width = 117
        '
        'Adet
        '
        Me.Adet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Adet.HeaderText = "Adedi"
        Me.Adet.Name = "Adet"
        Me.Adet.ReadOnly = True
        Me.Adet.Width = 85
        '
        'ToplamBoyut
        '
        Me.ToplamBoyut.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ToplamBoyut.FillWeight = 80.0!
        Me.ToplamBoyut.HeaderText = "Toplam Boyutu"
        Me.ToplamBoyut.Name = "ToplamBoyut"
        Me.ToplamBoyut.ReadOnly = True
        Me.ToplamBoyut.Width = 200
        '
        'bolme
        '
        Me.bolme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bolme.Location = New System.Drawing.Point(0, 0)
        Me.bolme.Name = "bolme"
        Me.bolme.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'bolme.Panel1
        '
        Me.bolme.Panel1.Controls.Add(Me.BilgiListesi)
        Me.bolme.Panel1.Enabled = False
        '
        'bolme.Panel2
        '
        Me.bolme.Panel2.Controls.Add(Me.BtnKapat)
        Me.bolme.Size = New System.Drawing.Size(403, 275)
        Me.bolme.SplitterDistance = 238
        Me.bolme.TabIndex = 3
        '
        'BtnKapat
        '
        Me.BtnKapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnKapat.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BtnKapat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnKapat.Location = New System.Drawing.Point(0, 0)
        Me.BtnKapat.Name = "BtnKapat"
        Me.BtnKapat.Size = New System.Drawing.Size(403, 33)
        Me.BtnKapat.TabIndex = 0
        Me.BtnKapat.Text = "KAPAT"
        Me.BtnKapat.UseVisualStyleBackColor = True
        '
        'Sonuc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 275)
        Me.Controls.Add(Me.bolme)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Sonuc"
        Me.Text = "GDT Temizlik rapor sayfası"
        CType(Me.BilgiListesi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bolme.Panel1.ResumeLayout(False)
        Me.bolme.Panel2.ResumeLayout(False)
        CType(Me.bolme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bolme.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BilgiListesi As DataGridView
    Friend WithEvents Aciklama As DataGridViewTextBoxColumn
    Friend WithEvents Adet As DataGridViewTextBoxColumn
    Friend WithEvents ToplamBoyut As DataGridViewTextBoxColumn
    Friend WithEvents bolme As SplitContainer
    Friend WithEvents BtnKapat As Button
End Class
