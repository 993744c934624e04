<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Intro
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Intro))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.homename = New System.Windows.Forms.Label()
        Me.visitorname = New System.Windows.Forms.Label()
        Me.visitorlocale = New System.Windows.Forms.Label()
        Me.homelocale = New System.Windows.Forms.Label()
        Me.homestarters = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.homebench = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.visitorbench = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.visitorstarters = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.home_ho = New System.Windows.Forms.Label()
        Me.home_hd = New System.Windows.Forms.Label()
        Me.home_rd = New System.Windows.Forms.Label()
        Me.home_ro = New System.Windows.Forms.Label()
        Me.road_rd = New System.Windows.Forms.Label()
        Me.road_ro = New System.Windows.Forms.Label()
        Me.road_hd = New System.Windows.Forms.Label()
        Me.road_ho = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.subs = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.hcontrol = New System.Windows.Forms.ComboBox()
        Me.vcontrol = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.secondleg = New System.Windows.Forms.CheckBox()
        Me.firstlegscore = New System.Windows.Forms.Label()
        Me.visleg = New System.Windows.Forms.Label()
        Me.homleg = New System.Windows.Forms.Label()
        Me.vislegonescore = New System.Windows.Forms.TextBox()
        Me.homlegonescore = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        CType(Me.homestarters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.homebench, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.visitorbench, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.visitorstarters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(369, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(132, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Load Home Team"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(76, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(132, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Load Visiting Team"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel1.Location = New System.Drawing.Point(284, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(10, 418)
        Me.Panel1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel2.Location = New System.Drawing.Point(578, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 424)
        Me.Panel2.TabIndex = 3
        '
        'homename
        '
        Me.homename.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.homename.Location = New System.Drawing.Point(291, 25)
        Me.homename.Name = "homename"
        Me.homename.Size = New System.Drawing.Size(290, 21)
        Me.homename.TabIndex = 4
        Me.homename.Text = "Home Team"
        Me.homename.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.homename.Visible = False
        '
        'visitorname
        '
        Me.visitorname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visitorname.Location = New System.Drawing.Point(3, 26)
        Me.visitorname.Name = "visitorname"
        Me.visitorname.Size = New System.Drawing.Size(277, 21)
        Me.visitorname.TabIndex = 5
        Me.visitorname.Text = "Visiting Team"
        Me.visitorname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.visitorname.Visible = False
        '
        'visitorlocale
        '
        Me.visitorlocale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visitorlocale.Location = New System.Drawing.Point(3, 46)
        Me.visitorlocale.Name = "visitorlocale"
        Me.visitorlocale.Size = New System.Drawing.Size(277, 21)
        Me.visitorlocale.TabIndex = 6
        Me.visitorlocale.Text = "League, Nation"
        Me.visitorlocale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.visitorlocale.Visible = False
        '
        'homelocale
        '
        Me.homelocale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.homelocale.Location = New System.Drawing.Point(295, 46)
        Me.homelocale.Name = "homelocale"
        Me.homelocale.Size = New System.Drawing.Size(277, 21)
        Me.homelocale.TabIndex = 7
        Me.homelocale.Text = "League, Nation"
        Me.homelocale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.homelocale.Visible = False
        '
        'homestarters
        '
        Me.homestarters.AllowUserToAddRows = False
        Me.homestarters.AllowUserToDeleteRows = False
        Me.homestarters.AllowUserToResizeColumns = False
        Me.homestarters.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.homestarters.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.homestarters.BackgroundColor = System.Drawing.SystemColors.Control
        Me.homestarters.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.homestarters.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.homestarters.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.homestarters.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.homestarters.ColumnHeadersHeight = 14
        Me.homestarters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.homestarters.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.homestarters.DefaultCellStyle = DataGridViewCellStyle2
        Me.homestarters.Location = New System.Drawing.Point(298, 67)
        Me.homestarters.MultiSelect = False
        Me.homestarters.Name = "homestarters"
        Me.homestarters.ReadOnly = True
        Me.homestarters.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.homestarters.RowHeadersVisible = False
        Me.homestarters.RowHeadersWidth = 38
        Me.homestarters.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.homestarters.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.homestarters.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.homestarters.ShowCellToolTips = False
        Me.homestarters.Size = New System.Drawing.Size(276, 194)
        Me.homestarters.TabIndex = 359
        Me.homestarters.Visible = False
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn43.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn43.HeaderText = "POS"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        Me.DataGridViewTextBoxColumn43.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn43.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn43.Width = 42
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn44.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn44.HeaderText = "STARTERS"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        Me.DataGridViewTextBoxColumn44.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn44.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn44.Width = 190
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn45.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn45.HeaderText = "RAT"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        Me.DataGridViewTextBoxColumn45.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn45.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn45.Width = 42
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(295, -1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 26)
        Me.Label4.TabIndex = 360
        Me.Label4.Text = "League, Nation"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(592, 352)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(129, 63)
        Me.Button3.TabIndex = 361
        Me.Button3.Text = "ADVANCE TO GAME"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'homebench
        '
        Me.homebench.AllowUserToAddRows = False
        Me.homebench.AllowUserToDeleteRows = False
        Me.homebench.AllowUserToResizeColumns = False
        Me.homebench.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.homebench.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.homebench.BackgroundColor = System.Drawing.SystemColors.Control
        Me.homebench.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.homebench.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.homebench.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.homebench.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.homebench.ColumnHeadersHeight = 14
        Me.homebench.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.homebench.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.homebench.DefaultCellStyle = DataGridViewCellStyle7
        Me.homebench.Location = New System.Drawing.Point(300, 247)
        Me.homebench.MultiSelect = False
        Me.homebench.Name = "homebench"
        Me.homebench.ReadOnly = True
        Me.homebench.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.homebench.RowHeadersVisible = False
        Me.homebench.RowHeadersWidth = 38
        Me.homebench.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.homebench.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.homebench.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.homebench.ShowCellToolTips = False
        Me.homebench.Size = New System.Drawing.Size(272, 105)
        Me.homebench.TabIndex = 362
        Me.homebench.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn1.HeaderText = "POS"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 42
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn2.HeaderText = "BENCH"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 190
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn3.HeaderText = "RAT"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 42
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel3.Location = New System.Drawing.Point(-2, 419)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(735, 10)
        Me.Panel3.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 432)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(687, 13)
        Me.Label1.TabIndex = 363
        Me.Label1.Text = "Select starter and bench player, then push ""substitute"" to swap. To scratch an inac" & _
    "tive bench player (injury/suspension) double-click their name."
        Me.Label1.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(325, 354)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 23)
        Me.Button4.TabIndex = 364
        Me.Button4.Text = "substitute"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 446)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(677, 13)
        Me.Label2.TabIndex = 365
        Me.Label2.Text = "The first position at the top of the starters list will be the goalkeeper, regard" & _
    "less of natural position. Other GKs in the starter list will be in the field."
        Me.Label2.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(249, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 26)
        Me.Label5.TabIndex = 366
        Me.Label5.Text = "League, Nation"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(29, 354)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(90, 23)
        Me.Button5.TabIndex = 369
        Me.Button5.Text = "substitute"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'visitorbench
        '
        Me.visitorbench.AllowUserToAddRows = False
        Me.visitorbench.AllowUserToDeleteRows = False
        Me.visitorbench.AllowUserToResizeColumns = False
        Me.visitorbench.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.visitorbench.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.visitorbench.BackgroundColor = System.Drawing.SystemColors.Control
        Me.visitorbench.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.visitorbench.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.visitorbench.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.visitorbench.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.visitorbench.ColumnHeadersHeight = 14
        Me.visitorbench.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.visitorbench.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.visitorbench.DefaultCellStyle = DataGridViewCellStyle12
        Me.visitorbench.Location = New System.Drawing.Point(6, 247)
        Me.visitorbench.MultiSelect = False
        Me.visitorbench.Name = "visitorbench"
        Me.visitorbench.ReadOnly = True
        Me.visitorbench.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.visitorbench.RowHeadersVisible = False
        Me.visitorbench.RowHeadersWidth = 38
        Me.visitorbench.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.visitorbench.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.visitorbench.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.visitorbench.ShowCellToolTips = False
        Me.visitorbench.Size = New System.Drawing.Size(272, 105)
        Me.visitorbench.TabIndex = 368
        Me.visitorbench.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn4.HeaderText = "POS"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 42
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn5.HeaderText = "BENCH"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 190
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn6.HeaderText = "RAT"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 42
        '
        'visitorstarters
        '
        Me.visitorstarters.AllowUserToAddRows = False
        Me.visitorstarters.AllowUserToDeleteRows = False
        Me.visitorstarters.AllowUserToResizeColumns = False
        Me.visitorstarters.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.visitorstarters.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.visitorstarters.BackgroundColor = System.Drawing.SystemColors.Control
        Me.visitorstarters.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.visitorstarters.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.visitorstarters.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.visitorstarters.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.visitorstarters.ColumnHeadersHeight = 14
        Me.visitorstarters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.visitorstarters.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.visitorstarters.DefaultCellStyle = DataGridViewCellStyle17
        Me.visitorstarters.Location = New System.Drawing.Point(4, 67)
        Me.visitorstarters.MultiSelect = False
        Me.visitorstarters.Name = "visitorstarters"
        Me.visitorstarters.ReadOnly = True
        Me.visitorstarters.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.visitorstarters.RowHeadersVisible = False
        Me.visitorstarters.RowHeadersWidth = 38
        Me.visitorstarters.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.visitorstarters.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.visitorstarters.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.visitorstarters.ShowCellToolTips = False
        Me.visitorstarters.Size = New System.Drawing.Size(276, 194)
        Me.visitorstarters.TabIndex = 367
        Me.visitorstarters.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn7.HeaderText = "POS"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 42
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn8.HeaderText = "STARTERS"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 190
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(158, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn9.HeaderText = "RAT"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 42
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(307, 381)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 370
        Me.Label3.Text = "HOME OFFENSE:"
        Me.Label3.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(307, 398)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 13)
        Me.Label6.TabIndex = 371
        Me.Label6.Text = "HOME DEFENSE:"
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(446, 398)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 13)
        Me.Label7.TabIndex = 373
        Me.Label7.Text = "ROAD DEFENSE:"
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(446, 381)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 13)
        Me.Label8.TabIndex = 372
        Me.Label8.Text = "ROAD OFFENSE:"
        Me.Label8.Visible = False
        '
        'home_ho
        '
        Me.home_ho.AutoSize = True
        Me.home_ho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.home_ho.Location = New System.Drawing.Point(420, 381)
        Me.home_ho.Name = "home_ho"
        Me.home_ho.Size = New System.Drawing.Size(15, 13)
        Me.home_ho.TabIndex = 374
        Me.home_ho.Text = "A"
        Me.home_ho.Visible = False
        '
        'home_hd
        '
        Me.home_hd.AutoSize = True
        Me.home_hd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.home_hd.Location = New System.Drawing.Point(420, 398)
        Me.home_hd.Name = "home_hd"
        Me.home_hd.Size = New System.Drawing.Size(15, 13)
        Me.home_hd.TabIndex = 375
        Me.home_hd.Text = "A"
        Me.home_hd.Visible = False
        '
        'home_rd
        '
        Me.home_rd.AutoSize = True
        Me.home_rd.Location = New System.Drawing.Point(553, 398)
        Me.home_rd.Name = "home_rd"
        Me.home_rd.Size = New System.Drawing.Size(14, 13)
        Me.home_rd.TabIndex = 377
        Me.home_rd.Text = "A"
        Me.home_rd.Visible = False
        '
        'home_ro
        '
        Me.home_ro.AutoSize = True
        Me.home_ro.Location = New System.Drawing.Point(553, 381)
        Me.home_ro.Name = "home_ro"
        Me.home_ro.Size = New System.Drawing.Size(14, 13)
        Me.home_ro.TabIndex = 376
        Me.home_ro.Text = "A"
        Me.home_ro.Visible = False
        '
        'road_rd
        '
        Me.road_rd.AutoSize = True
        Me.road_rd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.road_rd.Location = New System.Drawing.Point(254, 398)
        Me.road_rd.Name = "road_rd"
        Me.road_rd.Size = New System.Drawing.Size(15, 13)
        Me.road_rd.TabIndex = 385
        Me.road_rd.Text = "A"
        Me.road_rd.Visible = False
        '
        'road_ro
        '
        Me.road_ro.AutoSize = True
        Me.road_ro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.road_ro.Location = New System.Drawing.Point(254, 381)
        Me.road_ro.Name = "road_ro"
        Me.road_ro.Size = New System.Drawing.Size(15, 13)
        Me.road_ro.TabIndex = 384
        Me.road_ro.Text = "A"
        Me.road_ro.Visible = False
        '
        'road_hd
        '
        Me.road_hd.AutoSize = True
        Me.road_hd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.road_hd.Location = New System.Drawing.Point(116, 398)
        Me.road_hd.Name = "road_hd"
        Me.road_hd.Size = New System.Drawing.Size(14, 13)
        Me.road_hd.TabIndex = 383
        Me.road_hd.Text = "A"
        Me.road_hd.Visible = False
        '
        'road_ho
        '
        Me.road_ho.AutoSize = True
        Me.road_ho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.road_ho.Location = New System.Drawing.Point(116, 381)
        Me.road_ho.Name = "road_ho"
        Me.road_ho.Size = New System.Drawing.Size(14, 13)
        Me.road_ho.TabIndex = 382
        Me.road_ho.Text = "A"
        Me.road_ho.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(141, 398)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(107, 13)
        Me.Label13.TabIndex = 381
        Me.Label13.Text = "ROAD DEFENSE:"
        Me.Label13.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(141, 381)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(106, 13)
        Me.Label14.TabIndex = 380
        Me.Label14.Text = "ROAD OFFENSE:"
        Me.Label14.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(15, 398)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 13)
        Me.Label15.TabIndex = 379
        Me.Label15.Text = "HOME DEFENSE:"
        Me.Label15.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(15, 381)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(94, 13)
        Me.Label16.TabIndex = 378
        Me.Label16.Text = "HOME OFFENSE:"
        Me.Label16.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(617, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 13)
        Me.Label9.TabIndex = 386
        Me.Label9.Text = "Game Options"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(594, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 387
        Me.Label10.Text = "Substitutions"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(594, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 388
        Me.Label11.Text = "Extra Time"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(594, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 13)
        Me.Label12.TabIndex = 389
        Me.Label12.Text = "Half Length"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(592, 321)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(127, 23)
        Me.Button6.TabIndex = 390
        Me.Button6.Text = "EXIT"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(592, 274)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(127, 23)
        Me.Button7.TabIndex = 391
        Me.Button7.Text = "TEAM EDITOR"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(592, 250)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(127, 23)
        Me.Button8.TabIndex = 392
        Me.Button8.Text = "TEAM CREATOR"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'subs
        '
        Me.subs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.subs.FormattingEnabled = True
        Me.subs.Items.AddRange(New Object() {"Maximum 1", "Maximum 2", "Maximum 3", "Maximum 6", "None", "Unlimited"})
        Me.subs.Location = New System.Drawing.Point(594, 36)
        Me.subs.Name = "subs"
        Me.subs.Size = New System.Drawing.Size(127, 21)
        Me.subs.TabIndex = 393
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"45 minutes", "30 minutes"})
        Me.ComboBox1.Location = New System.Drawing.Point(592, 116)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(127, 21)
        Me.ComboBox1.TabIndex = 394
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"None", "Penalty Kicks", ":30, then tie game", ":30, Repeat til winner", ":30, then PKs", ":30, Golden, Ties", ":30, Golden, Repeat", ":30, Golden, then PKs", ":30, Silver, Ties", ":30, Silver, Repeat ", ":30, Silver ,then PKs"})
        Me.ComboBox2.Location = New System.Drawing.Point(592, 76)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(127, 21)
        Me.ComboBox2.TabIndex = 395
        '
        'hcontrol
        '
        Me.hcontrol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.hcontrol.FormattingEnabled = True
        Me.hcontrol.Items.AddRange(New Object() {"HUMAN", "CPU"})
        Me.hcontrol.Location = New System.Drawing.Point(438, 356)
        Me.hcontrol.Name = "hcontrol"
        Me.hcontrol.Size = New System.Drawing.Size(113, 21)
        Me.hcontrol.TabIndex = 396
        Me.hcontrol.Visible = False
        '
        'vcontrol
        '
        Me.vcontrol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.vcontrol.FormattingEnabled = True
        Me.vcontrol.Items.AddRange(New Object() {"HUMAN", "CPU"})
        Me.vcontrol.Location = New System.Drawing.Point(144, 356)
        Me.vcontrol.Name = "vcontrol"
        Me.vcontrol.Size = New System.Drawing.Size(113, 21)
        Me.vcontrol.TabIndex = 397
        Me.vcontrol.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(594, 140)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 398
        Me.Label17.Text = "Location"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"Home side hosts", "Neutral Site"})
        Me.ComboBox3.Location = New System.Drawing.Point(592, 156)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(127, 21)
        Me.ComboBox3.TabIndex = 399
        '
        'secondleg
        '
        Me.secondleg.AutoSize = True
        Me.secondleg.Location = New System.Drawing.Point(614, 179)
        Me.secondleg.Name = "secondleg"
        Me.secondleg.Size = New System.Drawing.Size(84, 17)
        Me.secondleg.TabIndex = 400
        Me.secondleg.Text = "Second Leg"
        Me.secondleg.UseVisualStyleBackColor = True
        Me.secondleg.Visible = False
        '
        'firstlegscore
        '
        Me.firstlegscore.AutoSize = True
        Me.firstlegscore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.firstlegscore.Location = New System.Drawing.Point(614, 196)
        Me.firstlegscore.Name = "firstlegscore"
        Me.firstlegscore.Size = New System.Drawing.Size(78, 13)
        Me.firstlegscore.TabIndex = 401
        Me.firstlegscore.Text = "First Leg Score"
        Me.firstlegscore.Visible = False
        '
        'visleg
        '
        Me.visleg.Location = New System.Drawing.Point(617, 212)
        Me.visleg.Name = "visleg"
        Me.visleg.Size = New System.Drawing.Size(33, 13)
        Me.visleg.TabIndex = 402
        Me.visleg.Text = "VIS"
        Me.visleg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.visleg.Visible = False
        '
        'homleg
        '
        Me.homleg.Location = New System.Drawing.Point(653, 212)
        Me.homleg.Name = "homleg"
        Me.homleg.Size = New System.Drawing.Size(33, 13)
        Me.homleg.TabIndex = 403
        Me.homleg.Text = "HOM"
        Me.homleg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.homleg.Visible = False
        '
        'vislegonescore
        '
        Me.vislegonescore.Location = New System.Drawing.Point(625, 226)
        Me.vislegonescore.Name = "vislegonescore"
        Me.vislegonescore.Size = New System.Drawing.Size(17, 20)
        Me.vislegonescore.TabIndex = 404
        Me.vislegonescore.Text = "0"
        Me.vislegonescore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.vislegonescore.Visible = False
        '
        'homlegonescore
        '
        Me.homlegonescore.Location = New System.Drawing.Point(660, 226)
        Me.homlegonescore.Name = "homlegonescore"
        Me.homlegonescore.Size = New System.Drawing.Size(17, 20)
        Me.homlegonescore.TabIndex = 405
        Me.homlegonescore.Text = "0"
        Me.homlegonescore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.homlegonescore.Visible = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(592, 298)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(127, 23)
        Me.Button9.TabIndex = 406
        Me.Button9.Text = "README"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Intro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(726, 462)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.homlegonescore)
        Me.Controls.Add(Me.vislegonescore)
        Me.Controls.Add(Me.homleg)
        Me.Controls.Add(Me.visleg)
        Me.Controls.Add(Me.firstlegscore)
        Me.Controls.Add(Me.secondleg)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.vcontrol)
        Me.Controls.Add(Me.hcontrol)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.subs)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.road_rd)
        Me.Controls.Add(Me.road_ro)
        Me.Controls.Add(Me.road_hd)
        Me.Controls.Add(Me.road_ho)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.home_rd)
        Me.Controls.Add(Me.home_ro)
        Me.Controls.Add(Me.home_hd)
        Me.Controls.Add(Me.home_ho)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.visitorbench)
        Me.Controls.Add(Me.visitorstarters)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.homebench)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.homestarters)
        Me.Controls.Add(Me.visitorname)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.homename)
        Me.Controls.Add(Me.homelocale)
        Me.Controls.Add(Me.visitorlocale)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Intro"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Goal Pro Soccer!"
        CType(Me.homestarters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.homebench, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.visitorbench, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.visitorstarters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents homename As System.Windows.Forms.Label
    Friend WithEvents visitorname As System.Windows.Forms.Label
    Friend WithEvents visitorlocale As System.Windows.Forms.Label
    Friend WithEvents homelocale As System.Windows.Forms.Label
    Friend WithEvents homestarters As System.Windows.Forms.DataGridView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents homebench As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents visitorbench As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents visitorstarters As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents home_ho As System.Windows.Forms.Label
    Friend WithEvents home_hd As System.Windows.Forms.Label
    Friend WithEvents home_rd As System.Windows.Forms.Label
    Friend WithEvents home_ro As System.Windows.Forms.Label
    Friend WithEvents road_rd As System.Windows.Forms.Label
    Friend WithEvents road_ro As System.Windows.Forms.Label
    Friend WithEvents road_hd As System.Windows.Forms.Label
    Friend WithEvents road_ho As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents subs As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents hcontrol As System.Windows.Forms.ComboBox
    Friend WithEvents vcontrol As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents secondleg As System.Windows.Forms.CheckBox
    Friend WithEvents firstlegscore As System.Windows.Forms.Label
    Friend WithEvents visleg As System.Windows.Forms.Label
    Friend WithEvents homleg As System.Windows.Forms.Label
    Friend WithEvents vislegonescore As System.Windows.Forms.TextBox
    Friend WithEvents homlegonescore As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button

End Class
