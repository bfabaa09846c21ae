''' <summary>
''' A dialog for choosing a date range (last day, 7 days, 30 days or custom) and whether to load
''' felt-only data, exposed through read-only properties that the caller reads after the dialog
''' closes. OptionsChanged turns the selected radio button and the checkbox into one option code.
''' The date pickers keep the start and end fields up to date. OK and Cancel then clear whatever the
''' caller should not use. The felt-only choice is saved in My.Settings and restored on load.
''' </summary>
Public Class FDBDates
    ''' <summary>
    ''' Option code read by the caller: 0, 1, 2 or 3 for last day, 7 days, 30 days or custom, plus
    ''' 10 when felt-only is ticked (a custom felt-only range gives 13), and -1 after Cancel.
    ''' </summary>
    Private m_intOption As Integer = 1
    Private m_dteStart As Date = Today.AddDays(-3)
    Private m_dteEnd As Date = Today

    Public ReadOnly Property SelectedOption() As Integer
        Get
            Return m_intOption
        End Get
    End Property

    Public ReadOnly Property StartDate() As Date
        Get
            Return m_dteStart
        End Get
    End Property

    Public ReadOnly Property EndDate() As Date
        Get
            Return m_dteEnd
        End Get
    End Property

    Private Sub FDBDates_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' A change of value raises ValueChanged, which replaces the -3 day start from the
        ' initializer with this -4 day date.
        dtpDateFrom.Value = Today.AddDays(-4)
        dtpDateTo.Value = Today
        chkFeltOnly.Checked = My.Settings.FeltOnlyTicked

        ' Runs once so the code and help text match the restored checkbox before any click.
        OptionsChanged(sender, e)
    End Sub

    Private Sub OptionsChanged(ByVal sender As Object, ByVal e As EventArgs) Handles opt30Days.CheckedChanged, optCustom.CheckedChanged, optLastDay.CheckedChanged, opt7Days.CheckedChanged
        ' Only the custom branch enables the date panel again.
        Panel1.Enabled = False
        If opt7Days.Checked Then
            lblMiniHelp.Text = "The data loaded will be the last whole number of days thus 7 days may have a part value of an 8th day which will be the current day."
            If chkFeltOnly.Checked = False Then
                m_intOption = 1
            Else
                m_intOption = 11
            End If
        ElseIf optLastDay.Checked Then
            lblMiniHelp.Text = "The data loaded will be the last whole number of days thus may have a part value of an the current day as well."
            If chkFeltOnly.Checked = False Then
                m_intOption = 0
            Else
                m_intOption = 10
            End If
        ElseIf opt30Days.Checked Then
            lblMiniHelp.Text = "The data loaded will be the last whole number of days thus 30 days may have a part value of an 31st day which will be the current day."
            If chkFeltOnly.Checked = False Then
                m_intOption = 2
            Else
                m_intOption = 12
            End If
        ElseIf optCustom.Checked Then
            lblMiniHelp.Text = "The data loaded will be the days specified inclusive. "
            Panel1.Enabled = True
            If chkFeltOnly.Checked = False Then
                m_intOption = 3
            Else
                m_intOption = 13
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        m_intOption = -1

        m_dteEnd = Nothing
        m_dteStart = Nothing

        ' Closing a form shown with ShowDialog keeps it alive, so the caller can still read the
        ' properties; under Mono, Hide would leave the main form disabled.
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        ' For preset ranges both dates become Nothing (Date.MinValue), so the caller works from
        ' the option code alone.
        If m_intOption <> 3 AndAlso m_intOption <> 13 Then
            m_dteEnd = Nothing
            m_dteStart = Nothing
        End If

        Me.Close()
    End Sub

    Private Sub dtpDateFrom_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpDateFrom.ValueChanged
        ' Converting to a string and back with DateValue drops the time, so 14:30 on a day becomes
        ' midnight of that day.
        m_dteStart = DateValue(CStr(dtpDateFrom.Value))
    End Sub

    Private Sub dtpDateTo_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpDateTo.ValueChanged
        m_dteEnd = DateValue(CStr(dtpDateTo.Value))
    End Sub

    ''' <summary>
    ''' Recomputes the code with the new checkbox state, then stores it as the default for the next
    ''' time the dialog opens.
    ''' </summary>
    Private Sub chkFeltOnly_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkFeltOnly.Click
        OptionsChanged(sender, e)

        My.Settings.FeltOnlyTicked = chkFeltOnly.Checked
        My.Settings.Save()
    End Sub
End Class
