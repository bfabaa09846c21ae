<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDBDates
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
        Me.opt7Days = New System.Windows.Forms.RadioButton()
        Me.opt30Days = New System.Windows.Forms.RadioButton()
        Me.optLastDay = New System.Windows.Forms.RadioButton()
        Me.lblMiniHelp = New System.Windows.Forms.Label()
        Me.optCustom = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtpDateTo = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpDateFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.chkFeltOnly = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'opt7Days
        '
        Me.opt7Days.AutoSize = True
        Me.opt7Days.Checked = True
        Me.opt7Days.Location = New System.Drawing.Point(34, 58)
        Me.opt7Days.Name = "opt7Days"
        Me.opt7Days.Size = New System.Drawing.Size(94, 20)
        Me.opt7Days.TabIndex = 0
        Me.opt7Days.TabStop = True
        Me.opt7Days.Text = "Last 7 days"
        Me.opt7Days.UseVisualStyleBackColor = True
        '
        'opt30Days
        '
        Me.opt30Days.AutoSize = True
        Me.opt30Days.Location = New System.Drawing.Point(34, 84)
        Me.opt30Days.Name = "opt30Days"
        Me.opt30Days.Size = New System.Drawing.Size(101, 20)
        Me.opt30Days.TabIndex = 2
        Me.opt30Days.Text = "Last 30 days"
        Me.opt30Days.UseVisualStyleBackColor = True
        '
        'optLastDay
        '
        Me.optLastDay.AutoSize = True
        Me.optLastDay.Location = New System.Drawing.Point(34, 32)
        Me.optLastDay.Name = "optLastDay"
        Me.optLastDay.Size = New System.Drawing.Size(77, 20)
        Me.optLastDay.TabIndex = 1
        Me.optLastDay.Text = "Last day"
        Me.optLastDay.UseVisualStyleBackColor = True
        '
        'lblMiniHelp
        '
        Me.lblMiniHelp.Location = New System.Drawing.Point(216, 34)
        Me.lblMiniHelp.Name = "lblMiniHelp"
        Me.lblMiniHelp.Size = New System.Drawing.Size(244, 96)
        Me.lblMiniHelp.TabIndex = 7
        Me.lblMiniHelp.Text = "The data loaded will be the last whole number of days thus 7 days may have a part" & _
    " value of an 8th day which will be the current day."
        '
        'optCustom
        '
        Me.optCustom.AutoSize = True
        Me.optCustom.Location = New System.Drawing.Point(34, 110)
        Me.optCustom.Name = "optCustom"
        Me.optCustom.Size = New System.Drawing.Size(108, 20)
        Me.optCustom.TabIndex = 3
        Me.optCustom.Text = "Custom dates"
        Me.optCustom.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtpDateTo)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.dtpDateFrom)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(34, 166)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(426, 37)
        Me.Panel1.TabIndex = 4
        '
        'dtpDateTo
        '
        Me.dtpDateTo.Location = New System.Drawing.Point(269, 3)
        Me.dtpDateTo.Name = "dtpDateTo"
        Me.dtpDateTo.Size = New System.Drawing.Size(154, 22)
        Me.dtpDateTo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(231, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "to"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDateFrom
        '
        Me.dtpDateFrom.Location = New System.Drawing.Point(72, 3)
        Me.dtpDateFrom.Name = "dtpDateFrom"
        Me.dtpDateFrom.Size = New System.Drawing.Size(153, 22)
        Me.dtpDateFrom.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 19)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "From"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(311, 213)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(148, 25)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Location = New System.Drawing.Point(34, 213)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(99, 25)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'chkFeltOnly
        '
        Me.chkFeltOnly.AutoSize = True
        Me.chkFeltOnly.Location = New System.Drawing.Point(219, 133)
        Me.chkFeltOnly.Name = "chkFeltOnly"
        Me.chkFeltOnly.Size = New System.Drawing.Size(184, 20)
        Me.chkFeltOnly.TabIndex = 8
        Me.chkFeltOnly.Text = "Only events marked as felt"
        Me.chkFeltOnly.UseVisualStyleBackColor = True
        '
        'FDBDates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(483, 265)
        Me.Controls.Add(Me.chkFeltOnly)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.optCustom)
        Me.Controls.Add(Me.lblMiniHelp)
        Me.Controls.Add(Me.optLastDay)
        Me.Controls.Add(Me.opt30Days)
        Me.Controls.Add(Me.opt7Days)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FDBDates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Database dates"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents opt7Days As System.Windows.Forms.RadioButton
    Friend WithEvents opt30Days As System.Windows.Forms.RadioButton
    Friend WithEvents optLastDay As System.Windows.Forms.RadioButton
    Friend WithEvents lblMiniHelp As System.Windows.Forms.Label
    Friend WithEvents optCustom As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dtpDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents chkFeltOnly As System.Windows.Forms.CheckBox
End Class
