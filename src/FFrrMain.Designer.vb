Partial Class FFrrMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FFrrMain))
        Me.tsMain = New System.Windows.Forms.ToolStrip
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabSEE = New System.Windows.Forms.TabPage
        Me.cmdRetrieveStore = New System.Windows.Forms.Button
        Me.lblStoredResults = New System.Windows.Forms.Label
        Me.cmdAddToStore = New System.Windows.Forms.Button
        Me.cmdDBRows = New System.Windows.Forms.Button
        Me.lblOR = New System.Windows.Forms.Label
        Me.cmdGetFile = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdCopy2Clip = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtResults = New System.Windows.Forms.TextBox
        Me.cmdGet = New System.Windows.Forms.Button
        Me.txtGeoNetRef = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabDBP = New System.Windows.Forms.TabPage
        Me.dgvEvents = New System.Windows.Forms.DataGridView
        Me.tabElementSel = New System.Windows.Forms.TabPage
        Me.cmdReset = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkSBCategories = New System.Windows.Forms.CheckBox
        Me.optSeaBreezeOutput = New System.Windows.Forms.RadioButton
        Me.optNormalOutput = New System.Windows.Forms.RadioButton
        Me.chkSuppressPlaceToken = New System.Windows.Forms.CheckBox
        Me.chkCountInBrackets = New System.Windows.Forms.CheckBox
        Me.chkGetGeometry = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmdPlaceTokenValue = New System.Windows.Forms.Button
        Me.chkNameOfPlace = New System.Windows.Forms.CheckBox
        Me.cmdCountTokenValue = New System.Windows.Forms.Button
        Me.chkCountFelt = New System.Windows.Forms.CheckBox
        Me.cmdMMMinTokenValue = New System.Windows.Forms.Button
        Me.chkMMIMinLevel = New System.Windows.Forms.CheckBox
        Me.cmdMMTokenValue = New System.Windows.Forms.Button
        Me.chkMMILevel = New System.Windows.Forms.CheckBox
        Me.cmdSepTokenValue = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdRCTokenValue = New System.Windows.Forms.Button
        Me.chkReportsCounts = New System.Windows.Forms.CheckBox
        Me.cmdOATTokenValue = New System.Windows.Forms.Button
        Me.chkOverallTotal = New System.Windows.Forms.CheckBox
        Me.tabOutFormat = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkBlockParas = New System.Windows.Forms.CheckBox
        Me.chkNoParaFirst = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtChar = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.nudHRChars = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.nudCRNumber = New System.Windows.Forms.NumericUpDown
        Me.optEventSepCR = New System.Windows.Forms.RadioButton
        Me.optEventSepHR = New System.Windows.Forms.RadioButton
        Me.gboxID = New System.Windows.Forms.GroupBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblIDTextColour = New System.Windows.Forms.Label
        Me.cmdIDFontColour = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.nudIDPercent = New System.Windows.Forms.NumericUpDown
        Me.chkIDSized = New System.Windows.Forms.CheckBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.chkIDStrong = New System.Windows.Forms.CheckBox
        Me.chkIDItalic = New System.Windows.Forms.CheckBox
        Me.chkIDUnderline = New System.Windows.Forms.CheckBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.optH3ID = New System.Windows.Forms.RadioButton
        Me.optH2ID = New System.Windows.Forms.RadioButton
        Me.chkIDHTML = New System.Windows.Forms.CheckBox
        Me.optH1ID = New System.Windows.Forms.RadioButton
        Me.gboxHeading = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblHeadTextColour = New System.Windows.Forms.Label
        Me.cmdHeadingFontColour = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.nudHeadPercent = New System.Windows.Forms.NumericUpDown
        Me.chkHeadSized = New System.Windows.Forms.CheckBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.chkHeadStrong = New System.Windows.Forms.CheckBox
        Me.chkHeadItalic = New System.Windows.Forms.CheckBox
        Me.chkHeadUnderline = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.optH3Head = New System.Windows.Forms.RadioButton
        Me.optH2Head = New System.Windows.Forms.RadioButton
        Me.chkHeadHTML = New System.Windows.Forms.CheckBox
        Me.optH1Head = New System.Windows.Forms.RadioButton
        Me.txtReportHeading = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.tsbtnLoadFromDB = New System.Windows.Forms.ToolStripButton
        Me.tsbtnMulti = New System.Windows.Forms.ToolStripButton
        Me.tsbtnEditMMCodes = New System.Windows.Forms.ToolStripButton
        Me.tsbtnHelp = New System.Windows.Forms.ToolStripButton
        Me.tsbtnAbout = New System.Windows.Forms.ToolStripButton
        Me.tsMain.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabSEE.SuspendLayout()
        Me.tabDBP.SuspendLayout()
        CType(Me.dgvEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabElementSel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tabOutFormat.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudHRChars, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCRNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxID.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.nudIDPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.gboxHeading.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.nudHeadPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMain
        '
        Me.tsMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnLoadFromDB, Me.tsbtnMulti, Me.tsbtnEditMMCodes, Me.tsbtnHelp, Me.tsbtnAbout})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(800, 25)
        Me.tsMain.TabIndex = 0
        Me.tsMain.Text = "ToolStrip1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabSEE)
        Me.TabControl1.Controls.Add(Me.tabDBP)
        Me.TabControl1.Controls.Add(Me.tabElementSel)
        Me.TabControl1.Controls.Add(Me.tabOutFormat)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 25)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(800, 568)
        Me.TabControl1.TabIndex = 1
        '
        'tabSEE
        '
        Me.tabSEE.Controls.Add(Me.cmdRetrieveStore)
        Me.tabSEE.Controls.Add(Me.lblStoredResults)
        Me.tabSEE.Controls.Add(Me.cmdAddToStore)
        Me.tabSEE.Controls.Add(Me.cmdDBRows)
        Me.tabSEE.Controls.Add(Me.lblOR)
        Me.tabSEE.Controls.Add(Me.cmdGetFile)
        Me.tabSEE.Controls.Add(Me.Label4)
        Me.tabSEE.Controls.Add(Me.cmdCopy2Clip)
        Me.tabSEE.Controls.Add(Me.Label3)
        Me.tabSEE.Controls.Add(Me.txtResults)
        Me.tabSEE.Controls.Add(Me.cmdGet)
        Me.tabSEE.Controls.Add(Me.txtGeoNetRef)
        Me.tabSEE.Controls.Add(Me.Label2)
        Me.tabSEE.Controls.Add(Me.Label1)
        Me.tabSEE.Location = New System.Drawing.Point(4, 27)
        Me.tabSEE.Name = "tabSEE"
        Me.tabSEE.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSEE.Size = New System.Drawing.Size(792, 537)
        Me.tabSEE.TabIndex = 0
        Me.tabSEE.Text = "Events Entry"
        Me.tabSEE.UseVisualStyleBackColor = True
        '
        'cmdRetrieveStore
        '
        Me.cmdRetrieveStore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRetrieveStore.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdRetrieveStore.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdRetrieveStore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRetrieveStore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRetrieveStore.Location = New System.Drawing.Point(272, 137)
        Me.cmdRetrieveStore.Name = "cmdRetrieveStore"
        Me.cmdRetrieveStore.Size = New System.Drawing.Size(150, 24)
        Me.cmdRetrieveStore.TabIndex = 13
        Me.cmdRetrieveStore.Text = "&Retrieve From Store"
        Me.cmdRetrieveStore.UseVisualStyleBackColor = True
        '
        'lblStoredResults
        '
        Me.lblStoredResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStoredResults.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStoredResults.Location = New System.Drawing.Point(567, 138)
        Me.lblStoredResults.Name = "lblStoredResults"
        Me.lblStoredResults.Size = New System.Drawing.Size(34, 22)
        Me.lblStoredResults.TabIndex = 12
        Me.lblStoredResults.Text = "0"
        Me.lblStoredResults.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAddToStore
        '
        Me.cmdAddToStore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddToStore.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdAddToStore.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdAddToStore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAddToStore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddToStore.Location = New System.Drawing.Point(428, 137)
        Me.cmdAddToStore.Name = "cmdAddToStore"
        Me.cmdAddToStore.Size = New System.Drawing.Size(133, 24)
        Me.cmdAddToStore.TabIndex = 11
        Me.cmdAddToStore.Text = "&Add to Store"
        Me.cmdAddToStore.UseVisualStyleBackColor = True
        '
        'cmdDBRows
        '
        Me.cmdDBRows.Location = New System.Drawing.Point(614, 99)
        Me.cmdDBRows.Name = "cmdDBRows"
        Me.cmdDBRows.Size = New System.Drawing.Size(168, 28)
        Me.cmdDBRows.TabIndex = 10
        Me.cmdDBRows.Text = "&Selected DB Rows"
        Me.cmdDBRows.UseVisualStyleBackColor = True
        Me.cmdDBRows.Visible = False
        '
        'lblOR
        '
        Me.lblOR.AutoSize = True
        Me.lblOR.Location = New System.Drawing.Point(570, 103)
        Me.lblOR.Name = "lblOR"
        Me.lblOR.Size = New System.Drawing.Size(31, 18)
        Me.lblOR.TabIndex = 9
        Me.lblOR.Text = "OR"
        Me.lblOR.Visible = False
        '
        'cmdGetFile
        '
        Me.cmdGetFile.Location = New System.Drawing.Point(393, 98)
        Me.cmdGetFile.Name = "cmdGetFile"
        Me.cmdGetFile.Size = New System.Drawing.Size(144, 29)
        Me.cmdGetFile.TabIndex = 8
        Me.cmdGetFile.Text = "Get &File"
        Me.cmdGetFile.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(8, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(350, 31)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Or use a previously downloaded file"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdCopy2Clip
        '
        Me.cmdCopy2Clip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCopy2Clip.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdCopy2Clip.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCopy2Clip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCopy2Clip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopy2Clip.Location = New System.Drawing.Point(614, 137)
        Me.cmdCopy2Clip.Name = "cmdCopy2Clip"
        Me.cmdCopy2Clip.Size = New System.Drawing.Size(168, 24)
        Me.cmdCopy2Clip.TabIndex = 6
        Me.cmdCopy2Clip.Text = "&Copy to Clipboard"
        Me.cmdCopy2Clip.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Results"
        '
        'txtResults
        '
        Me.txtResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResults.Location = New System.Drawing.Point(8, 167)
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtResults.Size = New System.Drawing.Size(773, 362)
        Me.txtResults.TabIndex = 4
        Me.txtResults.WordWrap = False
        '
        'cmdGet
        '
        Me.cmdGet.Location = New System.Drawing.Point(614, 57)
        Me.cmdGet.Name = "cmdGet"
        Me.cmdGet.Size = New System.Drawing.Size(168, 28)
        Me.cmdGet.TabIndex = 3
        Me.cmdGet.Text = "&Get Data"
        Me.cmdGet.UseVisualStyleBackColor = True
        '
        'txtGeoNetRef
        '
        Me.txtGeoNetRef.Location = New System.Drawing.Point(393, 59)
        Me.txtGeoNetRef.Name = "txtGeoNetRef"
        Me.txtGeoNetRef.Size = New System.Drawing.Size(208, 24)
        Me.txtGeoNetRef.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(786, 51)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tabDBP
        '
        Me.tabDBP.Controls.Add(Me.dgvEvents)
        Me.tabDBP.Location = New System.Drawing.Point(4, 27)
        Me.tabDBP.Name = "tabDBP"
        Me.tabDBP.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDBP.Size = New System.Drawing.Size(792, 537)
        Me.tabDBP.TabIndex = 1
        Me.tabDBP.Text = "Database Pick"
        Me.tabDBP.UseVisualStyleBackColor = True
        '
        'dgvEvents
        '
        Me.dgvEvents.AllowUserToAddRows = False
        Me.dgvEvents.AllowUserToDeleteRows = False
        Me.dgvEvents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEvents.Location = New System.Drawing.Point(3, 3)
        Me.dgvEvents.MultiSelect = False
        Me.dgvEvents.Name = "dgvEvents"
        Me.dgvEvents.ReadOnly = True
        Me.dgvEvents.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEvents.Size = New System.Drawing.Size(786, 536)
        Me.dgvEvents.TabIndex = 0
        '
        'tabElementSel
        '
        Me.tabElementSel.Controls.Add(Me.cmdReset)
        Me.tabElementSel.Controls.Add(Me.Label6)
        Me.tabElementSel.Controls.Add(Me.Label5)
        Me.tabElementSel.Controls.Add(Me.Label16)
        Me.tabElementSel.Controls.Add(Me.Panel1)
        Me.tabElementSel.Controls.Add(Me.chkSuppressPlaceToken)
        Me.tabElementSel.Controls.Add(Me.chkCountInBrackets)
        Me.tabElementSel.Controls.Add(Me.chkGetGeometry)
        Me.tabElementSel.Controls.Add(Me.Label14)
        Me.tabElementSel.Controls.Add(Me.Label13)
        Me.tabElementSel.Controls.Add(Me.Label12)
        Me.tabElementSel.Controls.Add(Me.cmdPlaceTokenValue)
        Me.tabElementSel.Controls.Add(Me.chkNameOfPlace)
        Me.tabElementSel.Controls.Add(Me.cmdCountTokenValue)
        Me.tabElementSel.Controls.Add(Me.chkCountFelt)
        Me.tabElementSel.Controls.Add(Me.cmdMMMinTokenValue)
        Me.tabElementSel.Controls.Add(Me.chkMMIMinLevel)
        Me.tabElementSel.Controls.Add(Me.cmdMMTokenValue)
        Me.tabElementSel.Controls.Add(Me.chkMMILevel)
        Me.tabElementSel.Controls.Add(Me.cmdSepTokenValue)
        Me.tabElementSel.Controls.Add(Me.Label7)
        Me.tabElementSel.Controls.Add(Me.cmdRCTokenValue)
        Me.tabElementSel.Controls.Add(Me.chkReportsCounts)
        Me.tabElementSel.Controls.Add(Me.cmdOATTokenValue)
        Me.tabElementSel.Controls.Add(Me.chkOverallTotal)
        Me.tabElementSel.Location = New System.Drawing.Point(4, 27)
        Me.tabElementSel.Name = "tabElementSel"
        Me.tabElementSel.Size = New System.Drawing.Size(792, 537)
        Me.tabElementSel.TabIndex = 2
        Me.tabElementSel.Text = "Element Section"
        Me.tabElementSel.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCoral
        Me.cmdReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReset.Location = New System.Drawing.Point(23, 487)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(129, 27)
        Me.cmdReset.TabIndex = 0
        Me.cmdReset.TabStop = False
        Me.cmdReset.Text = "RESET"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Firebrick
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(792, 27)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Changes to your settings will be saved when the form closes"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Firebrick
        Me.Label5.Location = New System.Drawing.Point(20, 438)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(657, 39)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "** IMPORTANT: The Report Count Token Value is a PARTIAL value, e.g. 'reportcount'" & _
            ". " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you make this the full value e.g." & _
            " 'mm5reportcount' then that is the only one you will get."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Firebrick
        Me.Label16.Location = New System.Drawing.Point(182, 513)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(495, 15)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "(In normal output style this creates a line between places if mm and/or mm Min are" & _
            " ticked)"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkSBCategories)
        Me.Panel1.Controls.Add(Me.optSeaBreezeOutput)
        Me.Panel1.Controls.Add(Me.optNormalOutput)
        Me.Panel1.Location = New System.Drawing.Point(23, 313)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(743, 80)
        Me.Panel1.TabIndex = 23
        '
        'chkSBCategories
        '
        Me.chkSBCategories.AutoSize = True
        Me.chkSBCategories.Location = New System.Drawing.Point(342, 45)
        Me.chkSBCategories.Name = "chkSBCategories"
        Me.chkSBCategories.Size = New System.Drawing.Size(227, 22)
        Me.chkSBCategories.TabIndex = 2
        Me.chkSBCategories.Text = "Categorise 'SeaBreeze' output"
        Me.chkSBCategories.UseVisualStyleBackColor = True
        '
        'optSeaBreezeOutput
        '
        Me.optSeaBreezeOutput.Location = New System.Drawing.Point(250, 13)
        Me.optSeaBreezeOutput.Name = "optSeaBreezeOutput"
        Me.optSeaBreezeOutput.Size = New System.Drawing.Size(319, 26)
        Me.optSeaBreezeOutput.TabIndex = 1
        Me.optSeaBreezeOutput.Text = "Use 'SeaBreeze' Output Style"
        Me.optSeaBreezeOutput.UseVisualStyleBackColor = True
        '
        'optNormalOutput
        '
        Me.optNormalOutput.Checked = True
        Me.optNormalOutput.Location = New System.Drawing.Point(3, 14)
        Me.optNormalOutput.Name = "optNormalOutput"
        Me.optNormalOutput.Size = New System.Drawing.Size(323, 24)
        Me.optNormalOutput.TabIndex = 0
        Me.optNormalOutput.TabStop = True
        Me.optNormalOutput.Text = "Use Output settings above"
        Me.optNormalOutput.UseVisualStyleBackColor = True
        '
        'chkSuppressPlaceToken
        '
        Me.chkSuppressPlaceToken.AutoSize = True
        Me.chkSuppressPlaceToken.Location = New System.Drawing.Point(23, 280)
        Me.chkSuppressPlaceToken.Name = "chkSuppressPlaceToken"
        Me.chkSuppressPlaceToken.Size = New System.Drawing.Size(369, 22)
        Me.chkSuppressPlaceToken.TabIndex = 10
        Me.chkSuppressPlaceToken.Text = "Suppress Place token (Don't show the word 'Place')"
        Me.chkSuppressPlaceToken.UseVisualStyleBackColor = True
        '
        'chkCountInBrackets
        '
        Me.chkCountInBrackets.Location = New System.Drawing.Point(23, 247)
        Me.chkCountInBrackets.Name = "chkCountInBrackets"
        Me.chkCountInBrackets.Size = New System.Drawing.Size(743, 29)
        Me.chkCountInBrackets.TabIndex = 9
        Me.chkCountInBrackets.Text = "Count In Brackets (Place the count in barckets by the Place name e.e Wellington [" & _
            "23])"
        Me.chkCountInBrackets.UseVisualStyleBackColor = True
        '
        'chkGetGeometry
        '
        Me.chkGetGeometry.AutoSize = True
        Me.chkGetGeometry.Location = New System.Drawing.Point(497, 280)
        Me.chkGetGeometry.Name = "chkGetGeometry"
        Me.chkGetGeometry.Size = New System.Drawing.Size(250, 22)
        Me.chkGetGeometry.TabIndex = 21
        Me.chkGetGeometry.Text = "Collect the geometry for the Place"
        Me.chkGetGeometry.UseVisualStyleBackColor = True
        Me.chkGetGeometry.Visible = False
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(11, 306)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(763, 3)
        Me.Label14.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Location = New System.Drawing.Point(8, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(764, 2)
        Me.Label13.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Location = New System.Drawing.Point(8, 102)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(763, 3)
        Me.Label12.TabIndex = 3
        '
        'cmdPlaceTokenValue
        '
        Me.cmdPlaceTokenValue.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdPlaceTokenValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPlaceTokenValue.Location = New System.Drawing.Point(573, 214)
        Me.cmdPlaceTokenValue.Name = "cmdPlaceTokenValue"
        Me.cmdPlaceTokenValue.Size = New System.Drawing.Size(193, 28)
        Me.cmdPlaceTokenValue.TabIndex = 20
        Me.cmdPlaceTokenValue.TabStop = False
        Me.cmdPlaceTokenValue.Text = "Place Token Value"
        Me.cmdPlaceTokenValue.UseVisualStyleBackColor = True
        '
        'chkNameOfPlace
        '
        Me.chkNameOfPlace.AutoSize = True
        Me.chkNameOfPlace.Location = New System.Drawing.Point(23, 218)
        Me.chkNameOfPlace.Name = "chkNameOfPlace"
        Me.chkNameOfPlace.Size = New System.Drawing.Size(379, 22)
        Me.chkNameOfPlace.TabIndex = 8
        Me.chkNameOfPlace.Text = "Name of Place (The town or area name for the count)"
        Me.chkNameOfPlace.UseVisualStyleBackColor = True
        '
        'cmdCountTokenValue
        '
        Me.cmdCountTokenValue.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCountTokenValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCountTokenValue.Location = New System.Drawing.Point(573, 183)
        Me.cmdCountTokenValue.Name = "cmdCountTokenValue"
        Me.cmdCountTokenValue.Size = New System.Drawing.Size(193, 28)
        Me.cmdCountTokenValue.TabIndex = 19
        Me.cmdCountTokenValue.TabStop = False
        Me.cmdCountTokenValue.Text = "Count Token Value"
        Me.cmdCountTokenValue.UseVisualStyleBackColor = True
        '
        'chkCountFelt
        '
        Me.chkCountFelt.AutoSize = True
        Me.chkCountFelt.Location = New System.Drawing.Point(23, 187)
        Me.chkCountFelt.Name = "chkCountFelt"
        Me.chkCountFelt.Size = New System.Drawing.Size(355, 22)
        Me.chkCountFelt.TabIndex = 7
        Me.chkCountFelt.Text = "Count of felt (The number of reports for the Place)"
        Me.chkCountFelt.UseVisualStyleBackColor = True
        '
        'cmdMMMinTokenValue
        '
        Me.cmdMMMinTokenValue.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdMMMinTokenValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMMMinTokenValue.Location = New System.Drawing.Point(573, 141)
        Me.cmdMMMinTokenValue.Name = "cmdMMMinTokenValue"
        Me.cmdMMMinTokenValue.Size = New System.Drawing.Size(193, 28)
        Me.cmdMMMinTokenValue.TabIndex = 18
        Me.cmdMMMinTokenValue.TabStop = False
        Me.cmdMMMinTokenValue.Text = "mm Min Token Value"
        Me.cmdMMMinTokenValue.UseVisualStyleBackColor = True
        '
        'chkMMIMinLevel
        '
        Me.chkMMIMinLevel.AutoSize = True
        Me.chkMMIMinLevel.Location = New System.Drawing.Point(23, 145)
        Me.chkMMIMinLevel.Name = "chkMMIMinLevel"
        Me.chkMMIMinLevel.Size = New System.Drawing.Size(354, 22)
        Me.chkMMIMinLevel.TabIndex = 5
        Me.chkMMIMinLevel.Text = "mm Min Level (The lower 'mm' level for the Place)"
        Me.chkMMIMinLevel.UseVisualStyleBackColor = True
        '
        'cmdMMTokenValue
        '
        Me.cmdMMTokenValue.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdMMTokenValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMMTokenValue.Location = New System.Drawing.Point(573, 110)
        Me.cmdMMTokenValue.Name = "cmdMMTokenValue"
        Me.cmdMMTokenValue.Size = New System.Drawing.Size(193, 28)
        Me.cmdMMTokenValue.TabIndex = 17
        Me.cmdMMTokenValue.TabStop = False
        Me.cmdMMTokenValue.Text = "mm Token Value"
        Me.cmdMMTokenValue.UseVisualStyleBackColor = True
        '
        'chkMMILevel
        '
        Me.chkMMILevel.AutoSize = True
        Me.chkMMILevel.Location = New System.Drawing.Point(23, 114)
        Me.chkMMILevel.Name = "chkMMILevel"
        Me.chkMMILevel.Size = New System.Drawing.Size(311, 22)
        Me.chkMMILevel.TabIndex = 4
        Me.chkMMILevel.Text = "mm Level (The top 'mm' level for the Place)"
        Me.chkMMILevel.UseVisualStyleBackColor = True
        '
        'cmdSepTokenValue
        '
        Me.cmdSepTokenValue.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdSepTokenValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSepTokenValue.Location = New System.Drawing.Point(528, 482)
        Me.cmdSepTokenValue.Name = "cmdSepTokenValue"
        Me.cmdSepTokenValue.Size = New System.Drawing.Size(238, 28)
        Me.cmdSepTokenValue.TabIndex = 24
        Me.cmdSepTokenValue.TabStop = False
        Me.cmdSepTokenValue.Text = "Block Separator Token Value"
        Me.cmdSepTokenValue.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(182, 487)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(328, 18)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "The token that separates each block of elements"
        '
        'cmdRCTokenValue
        '
        Me.cmdRCTokenValue.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdRCTokenValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRCTokenValue.Location = New System.Drawing.Point(541, 67)
        Me.cmdRCTokenValue.Name = "cmdRCTokenValue"
        Me.cmdRCTokenValue.Size = New System.Drawing.Size(225, 28)
        Me.cmdRCTokenValue.TabIndex = 16
        Me.cmdRCTokenValue.TabStop = False
        Me.cmdRCTokenValue.Text = "Report Count Token Value**"
        Me.cmdRCTokenValue.UseVisualStyleBackColor = True
        '
        'chkReportsCounts
        '
        Me.chkReportsCounts.AutoSize = True
        Me.chkReportsCounts.Location = New System.Drawing.Point(23, 71)
        Me.chkReportsCounts.Name = "chkReportsCounts"
        Me.chkReportsCounts.Size = New System.Drawing.Size(470, 22)
        Me.chkReportsCounts.TabIndex = 1
        Me.chkReportsCounts.Text = "Reports Counts (The aggregate values of each MMI level in the file.)"
        Me.chkReportsCounts.UseVisualStyleBackColor = True
        '
        'cmdOATTokenValue
        '
        Me.cmdOATTokenValue.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdOATTokenValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOATTokenValue.Location = New System.Drawing.Point(541, 36)
        Me.cmdOATTokenValue.Name = "cmdOATTokenValue"
        Me.cmdOATTokenValue.Size = New System.Drawing.Size(225, 28)
        Me.cmdOATTokenValue.TabIndex = 15
        Me.cmdOATTokenValue.TabStop = False
        Me.cmdOATTokenValue.Text = "Overall Total Token Value"
        Me.cmdOATTokenValue.UseVisualStyleBackColor = True
        '
        'chkOverallTotal
        '
        Me.chkOverallTotal.AutoSize = True
        Me.chkOverallTotal.Location = New System.Drawing.Point(23, 40)
        Me.chkOverallTotal.Name = "chkOverallTotal"
        Me.chkOverallTotal.Size = New System.Drawing.Size(472, 22)
        Me.chkOverallTotal.TabIndex = 0
        Me.chkOverallTotal.Text = "Overall Total (The first value in the file and the aggregate of all totals)"
        Me.chkOverallTotal.UseVisualStyleBackColor = True
        '
        'tabOutFormat
        '
        Me.tabOutFormat.Controls.Add(Me.GroupBox2)
        Me.tabOutFormat.Controls.Add(Me.GroupBox1)
        Me.tabOutFormat.Controls.Add(Me.gboxID)
        Me.tabOutFormat.Controls.Add(Me.gboxHeading)
        Me.tabOutFormat.Location = New System.Drawing.Point(4, 27)
        Me.tabOutFormat.Name = "tabOutFormat"
        Me.tabOutFormat.Size = New System.Drawing.Size(792, 537)
        Me.tabOutFormat.TabIndex = 3
        Me.tabOutFormat.Text = "Output Formatting"
        Me.tabOutFormat.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkBlockParas)
        Me.GroupBox2.Controls.Add(Me.chkNoParaFirst)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 381)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(776, 52)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Paragraph Control"
        '
        'chkBlockParas
        '
        Me.chkBlockParas.AutoSize = True
        Me.chkBlockParas.Checked = True
        Me.chkBlockParas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBlockParas.Location = New System.Drawing.Point(314, 23)
        Me.chkBlockParas.Name = "chkBlockParas"
        Me.chkBlockParas.Size = New System.Drawing.Size(282, 22)
        Me.chkBlockParas.TabIndex = 1
        Me.chkBlockParas.Text = "Paragraph/Line Feed at MMI Block end"
        Me.chkBlockParas.UseVisualStyleBackColor = True
        '
        'chkNoParaFirst
        '
        Me.chkNoParaFirst.AutoSize = True
        Me.chkNoParaFirst.Checked = True
        Me.chkNoParaFirst.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNoParaFirst.Location = New System.Drawing.Point(25, 23)
        Me.chkNoParaFirst.Name = "chkNoParaFirst"
        Me.chkNoParaFirst.Size = New System.Drawing.Size(239, 22)
        Me.chkNoParaFirst.TabIndex = 0
        Me.chkNoParaFirst.Text = "No paragraph on first MMI block"
        Me.chkNoParaFirst.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtChar)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.nudHRChars)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.nudCRNumber)
        Me.GroupBox1.Controls.Add(Me.optEventSepCR)
        Me.GroupBox1.Controls.Add(Me.optEventSepHR)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 440)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(776, 89)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Separator for multiple event reports"
        '
        'txtChar
        '
        Me.txtChar.Location = New System.Drawing.Point(283, 50)
        Me.txtChar.Name = "txtChar"
        Me.txtChar.Size = New System.Drawing.Size(26, 24)
        Me.txtChar.TabIndex = 6
        Me.txtChar.Text = "_"
        Me.txtChar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(177, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(191, 18)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Number of Chars/Character"
        '
        'nudHRChars
        '
        Me.nudHRChars.Location = New System.Drawing.Point(219, 50)
        Me.nudHRChars.Maximum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.nudHRChars.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudHRChars.Name = "nudHRChars"
        Me.nudHRChars.Size = New System.Drawing.Size(58, 24)
        Me.nudHRChars.TabIndex = 5
        Me.nudHRChars.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(652, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 18)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Number to add"
        '
        'nudCRNumber
        '
        Me.nudCRNumber.Location = New System.Drawing.Point(682, 50)
        Me.nudCRNumber.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudCRNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCRNumber.Name = "nudCRNumber"
        Me.nudCRNumber.Size = New System.Drawing.Size(58, 24)
        Me.nudCRNumber.TabIndex = 3
        Me.nudCRNumber.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'optEventSepCR
        '
        Me.optEventSepCR.Location = New System.Drawing.Point(388, 43)
        Me.optEventSepCR.Name = "optEventSepCR"
        Me.optEventSepCR.Size = New System.Drawing.Size(234, 36)
        Me.optEventSepCR.TabIndex = 1
        Me.optEventSepCR.Text = "Carriage Return+Line Feed"
        Me.optEventSepCR.UseVisualStyleBackColor = True
        '
        'optEventSepHR
        '
        Me.optEventSepHR.Checked = True
        Me.optEventSepHR.Location = New System.Drawing.Point(25, 43)
        Me.optEventSepHR.Name = "optEventSepHR"
        Me.optEventSepHR.Size = New System.Drawing.Size(169, 36)
        Me.optEventSepHR.TabIndex = 0
        Me.optEventSepHR.TabStop = True
        Me.optEventSepHR.Text = "Horizontal Rule"
        Me.optEventSepHR.UseVisualStyleBackColor = True
        '
        'gboxID
        '
        Me.gboxID.Controls.Add(Me.Panel6)
        Me.gboxID.Controls.Add(Me.Panel7)
        Me.gboxID.Controls.Add(Me.Panel8)
        Me.gboxID.Location = New System.Drawing.Point(8, 216)
        Me.gboxID.Name = "gboxID"
        Me.gboxID.Size = New System.Drawing.Size(776, 159)
        Me.gboxID.TabIndex = 6
        Me.gboxID.TabStop = False
        Me.gboxID.Text = "Public ID Format"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.lblIDTextColour)
        Me.Panel6.Controls.Add(Me.cmdIDFontColour)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.nudIDPercent)
        Me.Panel6.Controls.Add(Me.chkIDSized)
        Me.Panel6.Location = New System.Drawing.Point(20, 84)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(737, 68)
        Me.Panel6.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(157, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 18)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Text Colour"
        '
        'lblIDTextColour
        '
        Me.lblIDTextColour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIDTextColour.Location = New System.Drawing.Point(294, 34)
        Me.lblIDTextColour.Name = "lblIDTextColour"
        Me.lblIDTextColour.Size = New System.Drawing.Size(229, 26)
        Me.lblIDTextColour.TabIndex = 4
        Me.lblIDTextColour.Text = "Public ID: 2013p368016"
        Me.lblIDTextColour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdIDFontColour
        '
        Me.cmdIDFontColour.Location = New System.Drawing.Point(534, 34)
        Me.cmdIDFontColour.Name = "cmdIDFontColour"
        Me.cmdIDFontColour.Size = New System.Drawing.Size(166, 26)
        Me.cmdIDFontColour.TabIndex = 5
        Me.cmdIDFontColour.Text = "Change Font Colour"
        Me.cmdIDFontColour.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(456, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 18)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Percentage"
        '
        'nudIDPercent
        '
        Me.nudIDPercent.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudIDPercent.Location = New System.Drawing.Point(572, 2)
        Me.nudIDPercent.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.nudIDPercent.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudIDPercent.Name = "nudIDPercent"
        Me.nudIDPercent.Size = New System.Drawing.Size(62, 24)
        Me.nudIDPercent.TabIndex = 2
        Me.nudIDPercent.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'chkIDSized
        '
        Me.chkIDSized.AutoSize = True
        Me.chkIDSized.Location = New System.Drawing.Point(3, 3)
        Me.chkIDSized.Name = "chkIDSized"
        Me.chkIDSized.Size = New System.Drawing.Size(342, 22)
        Me.chkIDSized.TabIndex = 0
        Me.chkIDSized.Text = "Sized font (Not used with HTML heading codes)"
        Me.chkIDSized.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.chkIDStrong)
        Me.Panel7.Controls.Add(Me.chkIDItalic)
        Me.Panel7.Controls.Add(Me.chkIDUnderline)
        Me.Panel7.Location = New System.Drawing.Point(20, 53)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(737, 28)
        Me.Panel7.TabIndex = 8
        '
        'chkIDStrong
        '
        Me.chkIDStrong.AutoSize = True
        Me.chkIDStrong.Location = New System.Drawing.Point(499, 3)
        Me.chkIDStrong.Name = "chkIDStrong"
        Me.chkIDStrong.Size = New System.Drawing.Size(57, 22)
        Me.chkIDStrong.TabIndex = 2
        Me.chkIDStrong.Text = "Bold"
        Me.chkIDStrong.UseVisualStyleBackColor = True
        '
        'chkIDItalic
        '
        Me.chkIDItalic.AutoSize = True
        Me.chkIDItalic.Location = New System.Drawing.Point(253, 3)
        Me.chkIDItalic.Name = "chkIDItalic"
        Me.chkIDItalic.Size = New System.Drawing.Size(160, 22)
        Me.chkIDItalic.TabIndex = 1
        Me.chkIDItalic.Text = "Italics (Emphasized)"
        Me.chkIDItalic.UseVisualStyleBackColor = True
        '
        'chkIDUnderline
        '
        Me.chkIDUnderline.AutoSize = True
        Me.chkIDUnderline.Location = New System.Drawing.Point(3, 3)
        Me.chkIDUnderline.Name = "chkIDUnderline"
        Me.chkIDUnderline.Size = New System.Drawing.Size(97, 22)
        Me.chkIDUnderline.TabIndex = 0
        Me.chkIDUnderline.Text = "Underlined"
        Me.chkIDUnderline.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.optH3ID)
        Me.Panel8.Controls.Add(Me.optH2ID)
        Me.Panel8.Controls.Add(Me.chkIDHTML)
        Me.Panel8.Controls.Add(Me.optH1ID)
        Me.Panel8.Location = New System.Drawing.Point(20, 22)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(737, 30)
        Me.Panel8.TabIndex = 7
        '
        'optH3ID
        '
        Me.optH3ID.AutoSize = True
        Me.optH3ID.Location = New System.Drawing.Point(441, 3)
        Me.optH3ID.Name = "optH3ID"
        Me.optH3ID.Size = New System.Drawing.Size(98, 22)
        Me.optH3ID.TabIndex = 3
        Me.optH3ID.Text = "<h3></h3>"
        Me.optH3ID.UseVisualStyleBackColor = True
        '
        'optH2ID
        '
        Me.optH2ID.AutoSize = True
        Me.optH2ID.Checked = True
        Me.optH2ID.Location = New System.Drawing.Point(315, 2)
        Me.optH2ID.Name = "optH2ID"
        Me.optH2ID.Size = New System.Drawing.Size(98, 22)
        Me.optH2ID.TabIndex = 2
        Me.optH2ID.TabStop = True
        Me.optH2ID.Text = "<h2></h2>"
        Me.optH2ID.UseVisualStyleBackColor = True
        '
        'chkIDHTML
        '
        Me.chkIDHTML.AutoSize = True
        Me.chkIDHTML.Location = New System.Drawing.Point(3, 3)
        Me.chkIDHTML.Name = "chkIDHTML"
        Me.chkIDHTML.Size = New System.Drawing.Size(68, 22)
        Me.chkIDHTML.TabIndex = 0
        Me.chkIDHTML.Text = "HTML"
        Me.chkIDHTML.UseVisualStyleBackColor = True
        '
        'optH1ID
        '
        Me.optH1ID.AutoSize = True
        Me.optH1ID.Location = New System.Drawing.Point(175, 3)
        Me.optH1ID.Name = "optH1ID"
        Me.optH1ID.Size = New System.Drawing.Size(98, 22)
        Me.optH1ID.TabIndex = 1
        Me.optH1ID.Text = "<h1></h1>"
        Me.optH1ID.UseVisualStyleBackColor = True
        '
        'gboxHeading
        '
        Me.gboxHeading.Controls.Add(Me.Label15)
        Me.gboxHeading.Controls.Add(Me.Panel5)
        Me.gboxHeading.Controls.Add(Me.Panel4)
        Me.gboxHeading.Controls.Add(Me.Panel3)
        Me.gboxHeading.Controls.Add(Me.txtReportHeading)
        Me.gboxHeading.Controls.Add(Me.Label9)
        Me.gboxHeading.Location = New System.Drawing.Point(8, 12)
        Me.gboxHeading.Name = "gboxHeading"
        Me.gboxHeading.Size = New System.Drawing.Size(776, 198)
        Me.gboxHeading.TabIndex = 0
        Me.gboxHeading.TabStop = False
        Me.gboxHeading.Text = "Heading"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(551, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(159, 18)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "(Multiple Reports Only)"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.lblHeadTextColour)
        Me.Panel5.Controls.Add(Me.cmdHeadingFontColour)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.nudHeadPercent)
        Me.Panel5.Controls.Add(Me.chkHeadSized)
        Me.Panel5.Location = New System.Drawing.Point(22, 125)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(737, 66)
        Me.Panel5.TabIndex = 4
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(155, 36)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 18)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Text Colour"
        '
        'lblHeadTextColour
        '
        Me.lblHeadTextColour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeadTextColour.ForeColor = System.Drawing.Color.Black
        Me.lblHeadTextColour.Location = New System.Drawing.Point(292, 32)
        Me.lblHeadTextColour.Name = "lblHeadTextColour"
        Me.lblHeadTextColour.Size = New System.Drawing.Size(229, 26)
        Me.lblHeadTextColour.TabIndex = 4
        Me.lblHeadTextColour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdHeadingFontColour
        '
        Me.cmdHeadingFontColour.Location = New System.Drawing.Point(532, 32)
        Me.cmdHeadingFontColour.Name = "cmdHeadingFontColour"
        Me.cmdHeadingFontColour.Size = New System.Drawing.Size(166, 26)
        Me.cmdHeadingFontColour.TabIndex = 5
        Me.cmdHeadingFontColour.Text = "Change Font Colour"
        Me.cmdHeadingFontColour.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(529, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 18)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Percentage"
        '
        'nudHeadPercent
        '
        Me.nudHeadPercent.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudHeadPercent.Location = New System.Drawing.Point(634, 2)
        Me.nudHeadPercent.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.nudHeadPercent.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudHeadPercent.Name = "nudHeadPercent"
        Me.nudHeadPercent.Size = New System.Drawing.Size(62, 24)
        Me.nudHeadPercent.TabIndex = 2
        Me.nudHeadPercent.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'chkHeadSized
        '
        Me.chkHeadSized.AutoSize = True
        Me.chkHeadSized.Location = New System.Drawing.Point(3, 3)
        Me.chkHeadSized.Name = "chkHeadSized"
        Me.chkHeadSized.Size = New System.Drawing.Size(342, 22)
        Me.chkHeadSized.TabIndex = 0
        Me.chkHeadSized.Text = "Sized font (Not used with HTML heading codes)"
        Me.chkHeadSized.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.chkHeadStrong)
        Me.Panel4.Controls.Add(Me.chkHeadItalic)
        Me.Panel4.Controls.Add(Me.chkHeadUnderline)
        Me.Panel4.Location = New System.Drawing.Point(22, 94)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(737, 28)
        Me.Panel4.TabIndex = 3
        '
        'chkHeadStrong
        '
        Me.chkHeadStrong.AutoSize = True
        Me.chkHeadStrong.Location = New System.Drawing.Point(499, 3)
        Me.chkHeadStrong.Name = "chkHeadStrong"
        Me.chkHeadStrong.Size = New System.Drawing.Size(57, 22)
        Me.chkHeadStrong.TabIndex = 2
        Me.chkHeadStrong.Text = "Bold"
        Me.chkHeadStrong.UseVisualStyleBackColor = True
        '
        'chkHeadItalic
        '
        Me.chkHeadItalic.AutoSize = True
        Me.chkHeadItalic.Location = New System.Drawing.Point(253, 3)
        Me.chkHeadItalic.Name = "chkHeadItalic"
        Me.chkHeadItalic.Size = New System.Drawing.Size(160, 22)
        Me.chkHeadItalic.TabIndex = 1
        Me.chkHeadItalic.Text = "Italics (Emphasized)"
        Me.chkHeadItalic.UseVisualStyleBackColor = True
        '
        'chkHeadUnderline
        '
        Me.chkHeadUnderline.AutoSize = True
        Me.chkHeadUnderline.Location = New System.Drawing.Point(3, 3)
        Me.chkHeadUnderline.Name = "chkHeadUnderline"
        Me.chkHeadUnderline.Size = New System.Drawing.Size(97, 22)
        Me.chkHeadUnderline.TabIndex = 0
        Me.chkHeadUnderline.Text = "Underlined"
        Me.chkHeadUnderline.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.optH3Head)
        Me.Panel3.Controls.Add(Me.optH2Head)
        Me.Panel3.Controls.Add(Me.chkHeadHTML)
        Me.Panel3.Controls.Add(Me.optH1Head)
        Me.Panel3.Location = New System.Drawing.Point(22, 63)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(737, 30)
        Me.Panel3.TabIndex = 2
        '
        'optH3Head
        '
        Me.optH3Head.AutoSize = True
        Me.optH3Head.Location = New System.Drawing.Point(441, 3)
        Me.optH3Head.Name = "optH3Head"
        Me.optH3Head.Size = New System.Drawing.Size(98, 22)
        Me.optH3Head.TabIndex = 3
        Me.optH3Head.Text = "<h3></h3>"
        Me.optH3Head.UseVisualStyleBackColor = True
        '
        'optH2Head
        '
        Me.optH2Head.AutoSize = True
        Me.optH2Head.Location = New System.Drawing.Point(315, 2)
        Me.optH2Head.Name = "optH2Head"
        Me.optH2Head.Size = New System.Drawing.Size(98, 22)
        Me.optH2Head.TabIndex = 2
        Me.optH2Head.Text = "<h2></h2>"
        Me.optH2Head.UseVisualStyleBackColor = True
        '
        'chkHeadHTML
        '
        Me.chkHeadHTML.AutoSize = True
        Me.chkHeadHTML.Location = New System.Drawing.Point(3, 3)
        Me.chkHeadHTML.Name = "chkHeadHTML"
        Me.chkHeadHTML.Size = New System.Drawing.Size(126, 22)
        Me.chkHeadHTML.TabIndex = 0
        Me.chkHeadHTML.Text = "HTML Heading"
        Me.chkHeadHTML.UseVisualStyleBackColor = True
        '
        'optH1Head
        '
        Me.optH1Head.AutoSize = True
        Me.optH1Head.Checked = True
        Me.optH1Head.Location = New System.Drawing.Point(175, 3)
        Me.optH1Head.Name = "optH1Head"
        Me.optH1Head.Size = New System.Drawing.Size(98, 22)
        Me.optH1Head.TabIndex = 1
        Me.optH1Head.TabStop = True
        Me.optH1Head.Text = "<h1></h1>"
        Me.optH1Head.UseVisualStyleBackColor = True
        '
        'txtReportHeading
        '
        Me.txtReportHeading.Location = New System.Drawing.Point(297, 29)
        Me.txtReportHeading.Name = "txtReportHeading"
        Me.txtReportHeading.Size = New System.Drawing.Size(246, 24)
        Me.txtReportHeading.TabIndex = 1
        Me.txtReportHeading.Text = "Felt Reports"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(19, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(272, 24)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Start the text of the report with: "
        '
        'Label2
        '
        Me.Label2.Image = My.Resources.Resources.nzgeonet
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(350, 31)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Enter the GeoNet event reference:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tsbtnLoadFromDB
        '
        Me.tsbtnLoadFromDB.Image = My.Resources.Resources.Database_Active
        Me.tsbtnLoadFromDB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnLoadFromDB.Name = "tsbtnLoadFromDB"
        Me.tsbtnLoadFromDB.Size = New System.Drawing.Size(176, 22)
        Me.tsbtnLoadFromDB.Text = "Load Data From &Database"
        '
        'tsbtnMulti
        '
        Me.tsbtnMulti.Image = My.Resources.Resources.cancel_16
        Me.tsbtnMulti.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnMulti.Name = "tsbtnMulti"
        Me.tsbtnMulti.Size = New System.Drawing.Size(136, 22)
        Me.tsbtnMulti.Tag = "off"
        Me.tsbtnMulti.Text = "DB MultiSelect OFF"
        '
        'tsbtnEditMMCodes
        '
        Me.tsbtnEditMMCodes.Image = My.Resources.Resources.edit_16_nb
        Me.tsbtnEditMMCodes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnEditMMCodes.Name = "tsbtnEditMMCodes"
        Me.tsbtnEditMMCodes.Size = New System.Drawing.Size(145, 22)
        Me.tsbtnEditMMCodes.Text = "Edit MM Code Levels"
        Me.tsbtnEditMMCodes.Visible = False
        '
        'tsbtnHelp
        '
        Me.tsbtnHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnHelp.Image = My.Resources.Resources.help_16
        Me.tsbtnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnHelp.Name = "tsbtnHelp"
        Me.tsbtnHelp.Size = New System.Drawing.Size(93, 22)
        Me.tsbtnHelp.Text = "Help (Web)"
        '
        'tsbtnAbout
        '
        Me.tsbtnAbout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnAbout.Image = My.Resources.Resources.info_16
        Me.tsbtnAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnAbout.Name = "tsbtnAbout"
        Me.tsbtnAbout.Size = New System.Drawing.Size(61, 22)
        Me.tsbtnAbout.Text = "About"
        '
        'FFrrMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(800, 593)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.tsMain)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(640, 480)
        Me.Name = "FFrrMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Zealand Felt Reports Reader"
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabSEE.ResumeLayout(False)
        Me.tabSEE.PerformLayout()
        Me.tabDBP.ResumeLayout(False)
        CType(Me.dgvEvents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabElementSel.ResumeLayout(False)
        Me.tabElementSel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tabOutFormat.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudHRChars, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCRNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxID.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.nudIDPercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.gboxHeading.ResumeLayout(False)
        Me.gboxHeading.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.nudHeadPercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
