Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHaupt
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHaupt))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.RowID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimerCloseForm = New System.Windows.Forms.Timer(Me.components)
        Me.tbxSavePath = New System.Windows.Forms.TextBox()
        Me.lblDevFileName = New System.Windows.Forms.Label()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MenuLeiste = New System.Windows.Forms.MenuStrip()
        Me.DateiMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpracheMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuGerman = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEnglish = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuChineseSimplified = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTraditionalChinese = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCzech = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDutch = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFrench = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHungarian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItalian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuJapanese = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuKorean = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPolish = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPortuguese = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRussian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSpanish = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSwedish = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTurkish = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenzinfoMenu = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.MenuLeiste.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RowID, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Format = "N5"
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Location = New System.Drawing.Point(6, 73)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(3, 9, 3, 45)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(743, 332)
        Me.DataGridView1.TabIndex = 2
        '
        'RowID
        '
        Me.RowID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.NullValue = Nothing
        Me.RowID.DefaultCellStyle = DataGridViewCellStyle6
        Me.RowID.HeaderText = "ID"
        Me.RowID.MinimumWidth = 24
        Me.RowID.Name = "RowID"
        Me.RowID.ReadOnly = True
        Me.RowID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RowID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RowID.Width = 24
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column1.HeaderText = "X"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.HeaderText = "Y"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column3.HeaderText = "Z"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column4
        '
        Me.Column4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column4.HeaderText = "I"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column5
        '
        Me.Column5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column5.HeaderText = "J"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column6
        '
        Me.Column6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column6.HeaderText = "K"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TimerCloseForm
        '
        '
        'tbxSavePath
        '
        Me.tbxSavePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxSavePath.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.tbxSavePath.ForeColor = System.Drawing.Color.White
        Me.tbxSavePath.Location = New System.Drawing.Point(147, 41)
        Me.tbxSavePath.Multiline = True
        Me.tbxSavePath.Name = "tbxSavePath"
        Me.tbxSavePath.ReadOnly = True
        Me.tbxSavePath.Size = New System.Drawing.Size(602, 20)
        Me.tbxSavePath.TabIndex = 6
        '
        'lblDevFileName
        '
        Me.lblDevFileName.AutoSize = True
        Me.lblDevFileName.Location = New System.Drawing.Point(3, 44)
        Me.lblDevFileName.Name = "lblDevFileName"
        Me.lblDevFileName.Size = New System.Drawing.Size(26, 13)
        Me.lblDevFileName.TabIndex = 7
        Me.lblDevFileName.Text = "File:"
        '
        'butOK
        '
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(86, Byte), Integer))
        Me.butOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOK.Location = New System.Drawing.Point(519, 417)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(112, 30)
        Me.butOK.TabIndex = 101
        Me.butOK.Text = "Ok"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.Location = New System.Drawing.Point(637, 417)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(112, 30)
        Me.butCancel.TabIndex = 102
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblDevFileName)
        Me.Panel1.Controls.Add(Me.tbxSavePath)
        Me.Panel1.Controls.Add(Me.DataGridView1)
        Me.Panel1.Controls.Add(Me.butOK)
        Me.Panel1.Controls.Add(Me.butCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(754, 452)
        Me.Panel1.TabIndex = 104
        '
        'MenuLeiste
        '
        Me.MenuLeiste.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuLeiste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuLeiste.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuLeiste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiMenu, Me.InfoMenu})
        Me.MenuLeiste.Location = New System.Drawing.Point(0, 0)
        Me.MenuLeiste.Name = "MenuLeiste"
        Me.MenuLeiste.Padding = New System.Windows.Forms.Padding(9, 2, 0, 2)
        Me.MenuLeiste.Size = New System.Drawing.Size(754, 24)
        Me.MenuLeiste.TabIndex = 105
        Me.MenuLeiste.Text = "MenuStrip1"
        '
        'DateiMenu
        '
        Me.DateiMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.DateiMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DateiMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpracheMenu, Me.SaveMenu, Me.BeendenMenu})
        Me.DateiMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateiMenu.ForeColor = System.Drawing.Color.White
        Me.DateiMenu.Name = "DateiMenu"
        Me.DateiMenu.Size = New System.Drawing.Size(42, 20)
        Me.DateiMenu.Text = "File"
        '
        'SpracheMenu
        '
        Me.SpracheMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.SpracheMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuGerman, Me.MenuEnglish, Me.MenuChineseSimplified, Me.MenuTraditionalChinese, Me.MenuCzech, Me.MenuDutch, Me.MenuFrench, Me.MenuHungarian, Me.MenuItalian, Me.MenuJapanese, Me.MenuKorean, Me.MenuPolish, Me.MenuPortuguese, Me.MenuRussian, Me.MenuSpanish, Me.MenuSwedish, Me.MenuTurkish})
        Me.SpracheMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpracheMenu.ForeColor = System.Drawing.Color.White
        Me.SpracheMenu.Name = "SpracheMenu"
        Me.SpracheMenu.Size = New System.Drawing.Size(131, 22)
        Me.SpracheMenu.Text = "Language"
        '
        'MenuGerman
        '
        Me.MenuGerman.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuGerman.ForeColor = System.Drawing.Color.White
        Me.MenuGerman.Image = CType(resources.GetObject("MenuGerman.Image"), System.Drawing.Image)
        Me.MenuGerman.Name = "MenuGerman"
        Me.MenuGerman.Size = New System.Drawing.Size(185, 22)
        Me.MenuGerman.Text = "German"
        '
        'MenuEnglish
        '
        Me.MenuEnglish.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuEnglish.ForeColor = System.Drawing.Color.White
        Me.MenuEnglish.Image = CType(resources.GetObject("MenuEnglish.Image"), System.Drawing.Image)
        Me.MenuEnglish.Name = "MenuEnglish"
        Me.MenuEnglish.Size = New System.Drawing.Size(185, 22)
        Me.MenuEnglish.Text = "English"
        '
        'MenuChineseSimplified
        '
        Me.MenuChineseSimplified.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuChineseSimplified.ForeColor = System.Drawing.Color.White
        Me.MenuChineseSimplified.Image = CType(resources.GetObject("MenuChineseSimplified.Image"), System.Drawing.Image)
        Me.MenuChineseSimplified.Name = "MenuChineseSimplified"
        Me.MenuChineseSimplified.Size = New System.Drawing.Size(185, 22)
        Me.MenuChineseSimplified.Text = "Chinese(Simplified)"
        '
        'MenuTraditionalChinese
        '
        Me.MenuTraditionalChinese.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuTraditionalChinese.ForeColor = System.Drawing.Color.White
        Me.MenuTraditionalChinese.Image = CType(resources.GetObject("MenuTraditionalChinese.Image"), System.Drawing.Image)
        Me.MenuTraditionalChinese.Name = "MenuTraditionalChinese"
        Me.MenuTraditionalChinese.Size = New System.Drawing.Size(185, 22)
        Me.MenuTraditionalChinese.Text = "Chinese(Traditional)"
        '
        'MenuCzech
        '
        Me.MenuCzech.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuCzech.ForeColor = System.Drawing.Color.White
        Me.MenuCzech.Image = CType(resources.GetObject("MenuCzech.Image"), System.Drawing.Image)
        Me.MenuCzech.Name = "MenuCzech"
        Me.MenuCzech.Size = New System.Drawing.Size(185, 22)
        Me.MenuCzech.Text = "Czech"
        '
        'MenuDutch
        '
        Me.MenuDutch.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuDutch.ForeColor = System.Drawing.Color.White
        Me.MenuDutch.Image = CType(resources.GetObject("MenuDutch.Image"), System.Drawing.Image)
        Me.MenuDutch.Name = "MenuDutch"
        Me.MenuDutch.Size = New System.Drawing.Size(185, 22)
        Me.MenuDutch.Text = "Dutch"
        '
        'MenuFrench
        '
        Me.MenuFrench.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuFrench.ForeColor = System.Drawing.Color.White
        Me.MenuFrench.Image = CType(resources.GetObject("MenuFrench.Image"), System.Drawing.Image)
        Me.MenuFrench.Name = "MenuFrench"
        Me.MenuFrench.Size = New System.Drawing.Size(185, 22)
        Me.MenuFrench.Text = "French"
        '
        'MenuHungarian
        '
        Me.MenuHungarian.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuHungarian.ForeColor = System.Drawing.Color.White
        Me.MenuHungarian.Image = CType(resources.GetObject("MenuHungarian.Image"), System.Drawing.Image)
        Me.MenuHungarian.Name = "MenuHungarian"
        Me.MenuHungarian.Size = New System.Drawing.Size(185, 22)
        Me.MenuHungarian.Text = "Hungarian"
        '
        'MenuItalian
        '
        Me.MenuItalian.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuItalian.ForeColor = System.Drawing.Color.White
        Me.MenuItalian.Image = CType(resources.GetObject("MenuItalian.Image"), System.Drawing.Image)
        Me.MenuItalian.Name = "MenuItalian"
        Me.MenuItalian.Size = New System.Drawing.Size(185, 22)
        Me.MenuItalian.Text = "Italian"
        '
        'MenuJapanese
        '
        Me.MenuJapanese.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuJapanese.ForeColor = System.Drawing.Color.White
        Me.MenuJapanese.Image = CType(resources.GetObject("MenuJapanese.Image"), System.Drawing.Image)
        Me.MenuJapanese.Name = "MenuJapanese"
        Me.MenuJapanese.Size = New System.Drawing.Size(185, 22)
        Me.MenuJapanese.Text = "Japanese"
        '
        'MenuKorean
        '
        Me.MenuKorean.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuKorean.ForeColor = System.Drawing.Color.White
        Me.MenuKorean.Image = CType(resources.GetObject("MenuKorean.Image"), System.Drawing.Image)
        Me.MenuKorean.Name = "MenuKorean"
        Me.MenuKorean.Size = New System.Drawing.Size(185, 22)
        Me.MenuKorean.Text = "Korean"
        '
        'MenuPolish
        '
        Me.MenuPolish.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuPolish.ForeColor = System.Drawing.Color.White
        Me.MenuPolish.Image = CType(resources.GetObject("MenuPolish.Image"), System.Drawing.Image)
        Me.MenuPolish.Name = "MenuPolish"
        Me.MenuPolish.Size = New System.Drawing.Size(185, 22)
        Me.MenuPolish.Text = "Polish"
        '
        'MenuPortuguese
        '
        Me.MenuPortuguese.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuPortuguese.ForeColor = System.Drawing.Color.White
        Me.MenuPortuguese.Image = CType(resources.GetObject("MenuPortuguese.Image"), System.Drawing.Image)
        Me.MenuPortuguese.Name = "MenuPortuguese"
        Me.MenuPortuguese.Size = New System.Drawing.Size(185, 22)
        Me.MenuPortuguese.Text = "Portuguese"
        '
        'MenuRussian
        '
        Me.MenuRussian.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuRussian.ForeColor = System.Drawing.Color.White
        Me.MenuRussian.Image = CType(resources.GetObject("MenuRussian.Image"), System.Drawing.Image)
        Me.MenuRussian.Name = "MenuRussian"
        Me.MenuRussian.Size = New System.Drawing.Size(185, 22)
        Me.MenuRussian.Text = "Russian"
        '
        'MenuSpanish
        '
        Me.MenuSpanish.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuSpanish.ForeColor = System.Drawing.Color.White
        Me.MenuSpanish.Image = CType(resources.GetObject("MenuSpanish.Image"), System.Drawing.Image)
        Me.MenuSpanish.Name = "MenuSpanish"
        Me.MenuSpanish.Size = New System.Drawing.Size(185, 22)
        Me.MenuSpanish.Text = "Spanish"
        '
        'MenuSwedish
        '
        Me.MenuSwedish.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuSwedish.ForeColor = System.Drawing.Color.White
        Me.MenuSwedish.Image = CType(resources.GetObject("MenuSwedish.Image"), System.Drawing.Image)
        Me.MenuSwedish.Name = "MenuSwedish"
        Me.MenuSwedish.Size = New System.Drawing.Size(185, 22)
        Me.MenuSwedish.Text = "Swedish"
        '
        'MenuTurkish
        '
        Me.MenuTurkish.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.MenuTurkish.ForeColor = System.Drawing.Color.White
        Me.MenuTurkish.Image = CType(resources.GetObject("MenuTurkish.Image"), System.Drawing.Image)
        Me.MenuTurkish.Name = "MenuTurkish"
        Me.MenuTurkish.Size = New System.Drawing.Size(185, 22)
        Me.MenuTurkish.Text = "Turkish"
        '
        'SaveMenu
        '
        Me.SaveMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.SaveMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SaveMenu.ForeColor = System.Drawing.Color.White
        Me.SaveMenu.Name = "SaveMenu"
        Me.SaveMenu.Size = New System.Drawing.Size(131, 22)
        Me.SaveMenu.Text = "Speichern"
        '
        'BeendenMenu
        '
        Me.BeendenMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.BeendenMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.BeendenMenu.ForeColor = System.Drawing.Color.White
        Me.BeendenMenu.Name = "BeendenMenu"
        Me.BeendenMenu.Size = New System.Drawing.Size(131, 22)
        Me.BeendenMenu.Text = "Exit"
        '
        'InfoMenu
        '
        Me.InfoMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.InfoMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LizenzinfoMenu})
        Me.InfoMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoMenu.ForeColor = System.Drawing.Color.White
        Me.InfoMenu.Name = "InfoMenu"
        Me.InfoMenu.Size = New System.Drawing.Size(41, 20)
        Me.InfoMenu.Text = "Info"
        '
        'LizenzinfoMenu
        '
        Me.LizenzinfoMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.LizenzinfoMenu.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LizenzinfoMenu.ForeColor = System.Drawing.Color.White
        Me.LizenzinfoMenu.Name = "LizenzinfoMenu"
        Me.LizenzinfoMenu.Size = New System.Drawing.Size(146, 22)
        Me.LizenzinfoMenu.Text = "License info"
        '
        'frmHaupt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(19, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(754, 452)
        Me.Controls.Add(Me.MenuLeiste)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(450, 250)
        Me.Name = "frmHaupt"
        Me.Text = "PC-DMIS to 3DCS Konverter"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuLeiste.ResumeLayout(False)
        Me.MenuLeiste.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents TimerCloseForm As Timer
    Friend WithEvents tbxSavePath As TextBox
    Friend WithEvents lblDevFileName As Label
    Friend WithEvents butOK As Button
    Friend WithEvents butCancel As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents MenuLeiste As MenuStrip
    Friend WithEvents DateiMenu As ToolStripMenuItem
    Friend WithEvents SpracheMenu As ToolStripMenuItem
    Friend WithEvents MenuGerman As ToolStripMenuItem
    Friend WithEvents MenuEnglish As ToolStripMenuItem
    Friend WithEvents MenuChineseSimplified As ToolStripMenuItem
    Friend WithEvents MenuTraditionalChinese As ToolStripMenuItem
    Friend WithEvents MenuCzech As ToolStripMenuItem
    Friend WithEvents MenuDutch As ToolStripMenuItem
    Friend WithEvents MenuFrench As ToolStripMenuItem
    Friend WithEvents MenuHungarian As ToolStripMenuItem
    Friend WithEvents MenuItalian As ToolStripMenuItem
    Friend WithEvents MenuJapanese As ToolStripMenuItem
    Friend WithEvents MenuKorean As ToolStripMenuItem
    Friend WithEvents MenuPolish As ToolStripMenuItem
    Friend WithEvents MenuPortuguese As ToolStripMenuItem
    Friend WithEvents MenuRussian As ToolStripMenuItem
    Friend WithEvents MenuSpanish As ToolStripMenuItem
    Friend WithEvents MenuSwedish As ToolStripMenuItem
    Friend WithEvents MenuTurkish As ToolStripMenuItem
    Friend WithEvents BeendenMenu As ToolStripMenuItem
    Friend WithEvents InfoMenu As ToolStripMenuItem
    Friend WithEvents LizenzinfoMenu As ToolStripMenuItem
    Friend WithEvents SaveMenu As ToolStripMenuItem
    Friend WithEvents RowID As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
End Class
