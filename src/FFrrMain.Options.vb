' Restores the main form's output and formatting options from My.Settings when the form loads,
' writes them back when it closes, and lets the user edit token names, pick colours or reset to
' defaults. DoHTMLIDFormatting turns the ID-style controls into an HTML fragment, and
' GetTimeZoneName labels a date as New Zealand standard or daylight time. Results can be collected
' into the listStored list and later joined with the chosen event separator. Two flags shared with
' the rest of the class steer the lifecycle: m_bResetting stops the close handler from saving
' controls over freshly reset settings, and m_bLoading is raised while controls and settings are
' copied.
Option Explicit On
Option Infer Off

Imports System.Globalization
Imports System.Text

Partial Public Class FFrrMain
    Inherits System.Windows.Forms.Form

#Region "All Subs in this section"

    ''' <summary>
    ''' Only QuakeID is given a value, so the members run from 0 to 15 in the order listed, with
    ''' Revised at 15; reordering or inserting a member shifts the value of each member after it.
    ''' </summary>
    Private Enum DisplayCols As Integer
        QuakeID = 0
        NetworkSource
        FileSource
        Version
        DateTimeAsString
        Latitude
        Longitude
        Magnitude
        MagType
        Energy
        NumReportingStations
        Depth
        Location
        FeltFlag
        Status
        Revised
    End Enum

    ''' <summary>
    ''' Builds one formatted line from the two texts, choosing among three exclusive modes: a
    ''' heading element when chkIDHTML is ticked, a styled span when chkIDSized is ticked and
    ''' chkIDHTML is not, and bare inline tags otherwise. Inline tags open in the order strong, em,
    ''' u and close in reverse so they nest properly. Example: HTML ticked, H2 selected, Strong and
    ''' Italic ticked, texts "A" and "B" give
    ''' "&lt;h2&gt;&lt;strong&gt;&lt;em&gt;AB&lt;/em&gt;&lt;/strong&gt;&lt;/h2&gt;" followed by a
    ''' newline.
    ''' </summary>
    Private Function DoHTMLIDFormatting(Text1ToFormat As String, Text2ToFormat As String) As String

        Dim returnValue As StringBuilder = New StringBuilder("")

        If chkIDHTML.Checked Then
            'HTML version of formatting
            'heading decision
            If optH1ID.Checked Then
                ' When neither H1 nor H2 is selected, H3 is used; the closing block repeats the
                ' same test on the same controls, so the opening and closing heading tags match.
                returnValue.Append("<h1>")
            ElseIf optH2ID.Checked Then
                returnValue.Append("<h2>")
            Else
                returnValue.Append("<h3>")
            End If

            'stack up tags
            If chkIDStrong.Checked Then
                returnValue.Append("<strong>")
            End If

            If chkIDItalic.Checked Then
                returnValue.Append("<em>")
            End If

            If chkIDUnderline.Checked Then
                returnValue.Append("<u>")
            End If

            ' The two texts are joined directly, with nothing placed between them.
            returnValue.Append(Text1ToFormat + Text2ToFormat)

            'close tags in reverse order
            If chkIDUnderline.Checked Then
                returnValue.Append("</u>")
            End If

            If chkIDItalic.Checked Then
                returnValue.Append("</em>")
            End If

            If chkIDStrong.Checked Then
                returnValue.Append("</strong>")
            End If

            'close heading type
            If optH1ID.Checked Then
                returnValue.Append("</h1>")
            ElseIf optH2ID.Checked Then
                returnValue.Append("</h2>")
            Else
                returnValue.Append("</h3>")
            End If

        ElseIf chkIDSized.Checked Then

            returnValue.Append("<span style=""")
            'font size setting
            If nudIDPercent.Value <> 100 Then
                ' Size and colour are written only when they differ from 100% and black, so with
                ' both at their plain values the span gets an empty style attribute, style="".
                ' Example: a percent of 120 adds "font-size:120%;".
                returnValue.Append("font-size:" + nudIDPercent.Value.ToString.Trim + "%;")
            End If

            'font colour setting

            If lblIDTextColour.ForeColor <> Color.Black Then
                returnValue.Append("color:" + System.Drawing.ColorTranslator.ToHtml(lblIDTextColour.ForeColor) + ";")
            End If

            returnValue.Append("""" + ">")

            'stack up tags
            If chkIDStrong.Checked Then
                returnValue.Append("<strong>")
            End If

            If chkIDItalic.Checked Then
                returnValue.Append("<em>")
            End If

            If chkIDUnderline.Checked Then
                returnValue.Append("<u>")
            End If

            returnValue.Append(Text1ToFormat + Text2ToFormat)

            'close tags in reverse order
            If chkIDUnderline.Checked Then
                returnValue.Append("</u>")
            End If

            If chkIDItalic.Checked Then
                returnValue.Append("</em>")
            End If

            If chkIDStrong.Checked Then
                returnValue.Append("</strong>")
            End If

            returnValue.Append("</span>")
        Else
            'stack up tags
            If chkIDStrong.Checked Then
                returnValue.Append("<strong>")
            End If

            If chkIDItalic.Checked Then
                returnValue.Append("<em>")
            End If

            If chkIDUnderline.Checked Then
                returnValue.Append("<u>")
            End If

            returnValue.Append(Text1ToFormat + Text2ToFormat)

            'close tags in reverse order
            If chkIDUnderline.Checked Then
                returnValue.Append("</u>")
            End If

            If chkIDItalic.Checked Then
                returnValue.Append("</em>")
            End If

            If chkIDStrong.Checked Then
                returnValue.Append("</strong>")
            End If
        End If

        ' The newline is appended in all three modes, so the result always ends with a line break.
        returnValue.Append(vbNewLine)

        Return returnValue.ToString

    End Function

    ''' <summary>
    ''' Reports whether date1, read as a New Zealand wall-clock time, falls in daylight saving,
    ''' returning "NZDT" if so and "NZST" otherwise. Fractions of a second are dropped by rebuilding
    ''' the date from its parts; the en-NZ culture uses the Gregorian calendar, so year, month and
    ''' day are kept as given.
    ''' </summary>
    Private Function GetTimeZoneName(date1 As Date) As String
        Dim lngNZTicks As Int64
        Dim nzTime As DateTime
        Dim retTimeZone As String

        ' Rebuild the date to whole seconds
        nzTime = New System.DateTime(Microsoft.VisualBasic.DateAndTime.Year(date1), Microsoft.VisualBasic.DateAndTime.Month(date1), _
                                     Microsoft.VisualBasic.DateAndTime.Day(date1), Microsoft.VisualBasic.DateAndTime.Hour(date1), _
                                     Microsoft.VisualBasic.DateAndTime.Minute(date1), Microsoft.VisualBasic.DateAndTime.Second(date1), New CultureInfo("en-NZ", False).Calendar)
        lngNZTicks = nzTime.Ticks

        'Create a DateTime variable
        ' Its kind is unspecified, so the check below reads it as New Zealand time, not machine time.
        Dim thisNZDate As New DateTime(lngNZTicks, DateTimeKind.Unspecified)

        Dim timeinfo As TimeZoneInfo

        retTimeZone = ""

        timeinfo = TimeZoneInfo.FindSystemTimeZoneById("New Zealand Standard Time")

        'Check if is daylight saving time 
        If (timeinfo.IsDaylightSavingTime(thisNZDate)) Then
            retTimeZone = "NZDT"
        Else
            retTimeZone = "NZST"
        End If

        Return retTimeZone
    End Function

    ''' <summary>
    ''' Copies the current control states into My.Settings and saves them, except when a reset is in
    ''' progress, in which case the defaults just restored by cmdReset_Click are left alone.
    ''' m_bLoading is held true while the values are copied.
    ''' </summary>
    Private Sub FFrrMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If m_bResetting = False Then
            m_bLoading = True

            With My.Settings
                'SO LONG AS PROGRAM WAS NOT RESET
                .OATotalFlag = chkOverallTotal.Checked
                .RepCountsFlag = chkReportsCounts.Checked
                .LevelFlagMM = chkMMILevel.Checked
                .MinLevelFlagMM = chkMMIMinLevel.Checked
                .CountFeltFlag = chkCountFelt.Checked
                .PlaceNameFlag = chkNameOfPlace.Checked
                .CIBracketsFlag = chkCountInBrackets.Checked
                .SuppressPlaceTokenFlag = chkSuppressPlaceToken.Checked
                .PlaceGeometryFlag = chkGetGeometry.Checked
                .SBCategories = chkSBCategories.Checked

                ' Stored as 0 for the normal output option and 1 for the other, the same codes
                ' FFrrMain_Load reads back.
                If optNormalOutput.Checked Then
                    .outputStyleValue = 0
                Else
                    .outputStyleValue = 1
                End If

                ' The multi-select state lives in the toolbar button's Tag as the string "on" or
                ' "off", which FFrrMain_Load sets.
                If tsbtnMulti.Tag = "on" Then
                    .DBMulti = True
                Else
                    .DBMulti = False
                End If

                .ReportHeading = txtReportHeading.Text
                .HTMLHeading = chkHeadHTML.Checked
                ' Heading levels are coded 0, 1 and 2 for H1, H2 and H3; the load handler maps any
                ' other value to H3.
                If optH1Head.Checked Then
                    .HTMLHeadOption = 0
                ElseIf optH2Head.Checked Then
                    .HTMLHeadOption = 1
                Else
                    .HTMLHeadOption = 2
                End If
                ' HTML and sized heading formatting are exclusive: when HTML is ticked, the sized
                ' flag is saved as false whatever its box shows.
                If chkHeadHTML.Checked Then
                    .HeadSized = False
                Else
                    .HeadSized = chkHeadSized.Checked
                End If
                .HeadBold = chkHeadStrong.Checked
                .HeadItalic = chkHeadItalic.Checked
                .HeadUnderline = chkHeadUnderline.Checked
                .HeadPercent = nudHeadPercent.Value
                .HeadFontColour = lblHeadTextColour.ForeColor

                .HTMLID = chkIDHTML.Checked
                If optH1ID.Checked Then
                    .HTMLIDOption = 0
                ElseIf optH2ID.Checked Then
                    .HTMLIDOption = 1
                Else
                    .HTMLIDOption = 2
                End If
                ' The ID style follows the same rule, with HTML taking precedence over sizing just
                ' as it does in DoHTMLIDFormatting.
                If chkIDHTML.Checked Then
                    .IDSized = False
                Else
                    .IDSized = chkIDSized.Checked
                End If
                .IDBold = chkIDStrong.Checked
                .IDItalic = chkIDItalic.Checked
                .IDUnderline = chkIDUnderline.Checked
                .IDPercent = nudIDPercent.Value
                .IDFontColour = lblIDTextColour.ForeColor

                ' 0 means a horizontal-rule separator and 1 means line breaks, matching the branch
                ' in cmdRetrieveStore_Click.
                If optEventSepHR.Checked Then
                    .EventSepStyle = 0
                Else
                    .EventSepStyle = 1
                End If
                .EventSepNumLines = CType(nudCRNumber.Value, Int16)
                .HRNumCharacters = nudHRChars.Value
                ' Only one character is kept: blank or whitespace-only input falls back to "_",
                ' and otherwise the first character after trimming is taken, so "  ab" saves "a".
                If txtChar.Text.Trim = "" Then
                    .HRCharacter = "_"
                Else
                    .HRCharacter = txtChar.Text.Trim.Substring(0, 1)
                End If
                .NoParaFirstBlock = chkNoParaFirst.Checked


                .ParagraphMarkers = chkBlockParas.Checked
            End With

            m_bLoading = False

            ' Saving happens only on this non-reset path.
            My.Settings.Save()

        End If

    End Sub

    ''' <summary>
    ''' Shows each token's current value as its button's tooltip, then copies the saved options onto
    ''' the controls. This is the reverse of FFrrMain_FormClosing and uses the same numeric codes.
    ''' </summary>
    Private Sub FFrrMain_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ToolTip1.SetToolTip(cmdOATTokenValue, My.Settings.OverallTotalToken)
        ToolTip1.SetToolTip(cmdRCTokenValue, My.Settings.ReportsCountToken)
        ToolTip1.SetToolTip(cmdMMTokenValue, My.Settings.mmiLevelToken)
        ToolTip1.SetToolTip(cmdMMMinTokenValue, My.Settings.mmiMinLevelToken)
        ToolTip1.SetToolTip(cmdCountTokenValue, My.Settings.feltCountToken)
        ToolTip1.SetToolTip(cmdPlaceTokenValue, My.Settings.placeNameToken)
        ToolTip1.SetToolTip(cmdSepTokenValue, My.Settings.elementSeparatorToken)

        With My.Settings
            chkOverallTotal.Checked = .OATotalFlag
            chkReportsCounts.Checked = .RepCountsFlag
            chkMMILevel.Checked = .LevelFlagMM
            chkMMIMinLevel.Checked = .MinLevelFlagMM
            chkCountFelt.Checked = .CountFeltFlag
            chkNameOfPlace.Checked = .PlaceNameFlag
            chkCountInBrackets.Checked = .CIBracketsFlag
            chkSuppressPlaceToken.Checked = .SuppressPlaceTokenFlag
            chkGetGeometry.Checked = .PlaceGeometryFlag
            chkSBCategories.Checked = .SBCategories

            ' Any stored value other than 0 selects the second output option.
            If .outputStyleValue = 0 Then
                optNormalOutput.Checked = True
            Else
                optSeaBreezeOutput.Checked = True
            End If

            m_bLoading = True

            ' Multi-select mode and the single-result store are alternatives. With multi-select
            ' on, the grid allows several rows and the DB rows button replaces the add and
            ' retrieve store buttons; with it off, the reverse holds. The Tag string set here is
            ' what FFrrMain_FormClosing reads.
            If .DBMulti Then
                tsbtnMulti.Tag = "on"
                tsbtnMulti.Image = My.Resources.confirm_16
                tsbtnMulti.Text = "DB MultiSelect ON"
                dgvEvents.MultiSelect = True
                cmdAddToStore.Visible = False
                cmdRetrieveStore.Visible = False
                lblOR.Visible = True
                cmdDBRows.Visible = True
            Else
                tsbtnMulti.Tag = "off"
                tsbtnMulti.Image = My.Resources.cancel_16
                tsbtnMulti.Text = "DB MultiSelect OFF"
                dgvEvents.MultiSelect = False
                cmdAddToStore.Visible = True
                cmdRetrieveStore.Visible = True
                lblOR.Visible = False
                cmdDBRows.Visible = False
            End If

            txtReportHeading.Text = .ReportHeading
            ' When HTML headings are saved as on, sized is forced off, so the two boxes are not
            ' both ticked after loading.
            If .HTMLHeading Then
                chkHeadHTML.Checked = True
                chkHeadSized.Checked = False
            Else
                chkHeadHTML.Checked = False
                chkHeadSized.Checked = .HeadSized
            End If

            Select Case .HTMLHeadOption
                Case 0
                    optH1Head.Checked = True
                Case 1
                    optH2Head.Checked = True
                Case Else
                    optH3Head.Checked = True
            End Select
            chkHeadStrong.Checked = .HeadBold
            chkHeadItalic.Checked = .HeadItalic
            chkHeadUnderline.Checked = .HeadUnderline
            ' Assigning a NumericUpDown value outside its Minimum and Maximum raises
            ' ArgumentOutOfRangeException, so saved percentages and counts must lie within the
            ' controls' ranges.
            nudHeadPercent.Value = .HeadPercent
            lblHeadTextColour.ForeColor = .HeadFontColour

            If .HTMLID Then
                chkIDHTML.Checked = True
                chkIDSized.Checked = False
            Else
                chkIDHTML.Checked = False
                chkIDSized.Checked = .IDSized
            End If
            Select Case .HTMLIDOption
                Case 0
                    optH1ID.Checked = True
                Case 1
                    optH2ID.Checked = True
                Case Else
                    optH3ID.Checked = True
            End Select
            chkIDStrong.Checked = .IDBold
            chkIDItalic.Checked = .IDItalic
            chkIDUnderline.Checked = .IDUnderline
            nudIDPercent.Value = .IDPercent
            lblIDTextColour.ForeColor = .IDFontColour

            If .EventSepStyle = 0 Then
                optEventSepHR.Checked = True
            Else
                optEventSepCR.Checked = True
            End If
            nudCRNumber.Value = .EventSepNumLines
            nudHRChars.Value = .HRNumCharacters
            ' The saved character goes back as stored; FFrrMain_FormClosing keeps at most one
            ' character when it saves.
            txtChar.Text = .HRCharacter
            chkNoParaFirst.Checked = .NoParaFirstBlock

            chkBlockParas.Checked = .ParagraphMarkers

            m_bLoading = False
        End With

    End Sub

    ''' <summary>
    ''' Shared handler for the seven token buttons. The clicked button's Name picks which token
    ''' setting is shown and edited, and the input box opens with that token's current value.
    ''' </summary>
    Private Sub TokenValueClick(sender As System.Object, e As System.EventArgs) Handles cmdOATTokenValue.Click, cmdSepTokenValue.Click, cmdPlaceTokenValue.Click, cmdCountTokenValue.Click, cmdRCTokenValue.Click, cmdMMTokenValue.Click, cmdMMMinTokenValue.Click
        Dim ssMessage, ssTitle, ssCurrent, ssReturn As String
        ssReturn = ""
        ssMessage = ""
        ssTitle = ""
        ssCurrent = ""
        Dim cmdButton As Button = DirectCast(sender, Button)

        Select Case cmdButton.Name
            Case cmdCountTokenValue.Name
                ssMessage = "Enter the name of the token that is the Count token marker."
                ssTitle = "Count token"
                ssCurrent = My.Settings.feltCountToken
            Case cmdMMMinTokenValue.Name
                ssMessage = "Enter the name of the token that is the 'mm Min' token marker."
                ssTitle = "MM Min Level token"
                ssCurrent = My.Settings.mmiMinLevelToken
            Case cmdMMTokenValue.Name
                ssMessage = "Enter the name of the token that is the 'mm' token marker."
                ssTitle = "MM Level token"
                ssCurrent = My.Settings.mmiLevelToken
            Case cmdOATTokenValue.Name
                ssMessage = "Enter the name of the token that is the Overall total marker."
                ssTitle = "Overall Count token"
                ssCurrent = My.Settings.OverallTotalToken
            Case cmdPlaceTokenValue.Name
                ssMessage = "Enter the name of the token that is the Place marker."
                ssTitle = "Place token"
                ssCurrent = My.Settings.placeNameToken
            Case cmdRCTokenValue.Name
                ssMessage = "Enter the PART name of the token that is the Reports Count marker."
                ssTitle = "Reports Counts token"
                ssCurrent = My.Settings.ReportsCountToken
            Case cmdSepTokenValue.Name
                ssMessage = "Enter the name of the token that is the element separator."
                ssTitle = "Element separator"
                ssCurrent = My.Settings.elementSeparatorToken
        End Select

        ssReturn = InputBox(ssMessage, ssTitle, ssCurrent)

        ' InputBox returns an empty string when cancelled, so cancelling or entering empty or
        ' whitespace-only text leaves the token unchanged. Accepted values are stored lower-cased
        ' but not trimmed, and they are saved at once rather than when the form closes.
        If ssReturn.Trim > "" Then
            Select Case cmdButton.Name
                Case cmdCountTokenValue.Name
                    My.Settings.feltCountToken = ssReturn.ToLower
                Case cmdMMMinTokenValue.Name
                    My.Settings.mmiMinLevelToken = ssReturn.ToLower
                Case cmdMMTokenValue.Name
                    My.Settings.mmiLevelToken = ssReturn.ToLower
                Case cmdOATTokenValue.Name
                    My.Settings.OverallTotalToken = ssReturn.ToLower
                Case cmdPlaceTokenValue.Name
                    My.Settings.placeNameToken = ssReturn.ToLower
                Case cmdRCTokenValue.Name
                    My.Settings.ReportsCountToken = ssReturn.ToLower
                Case cmdSepTokenValue.Name
                    My.Settings.elementSeparatorToken = ssReturn.ToLower
            End Select

            ' The tooltip shows the text as typed, while the setting holds its lower-case form, so
            ' "Place" is shown but "place" is stored.
            ToolTip1.SetToolTip(cmdButton, ssReturn)
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Clears the clipboard first, then places the results text on it as plain text.
    ''' </summary>
    Private Sub cmdCopy2Clip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy2Clip.Click
        Clipboard.Clear()
        Clipboard.SetText(txtResults.Text)
    End Sub

    ''' <summary>
    ''' Asks for confirmation with Cancel as the default button. On OK, the settings are reset and
    ''' m_bResetting is raised before Close, so the FormClosing handler skips writing the controls
    ''' back over the defaults.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        Dim bcontinue As DialogResult
        bcontinue = MessageBox.Show( _
                "This will set all settings back to the installation values. The form will close after this. Do you wish to continue?", _
                AppTitle, _
                MessageBoxButtons.OKCancel, _
                MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2)

        If bcontinue = DialogResult.OK Then
            My.Settings.Reset()
            m_bResetting = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The MM codes editor button is shown only while the second output option is selected.
    ''' </summary>
    Private Sub optSeaBreezeOutput_CheckedChanged(sender As Object, e As System.EventArgs) Handles optSeaBreezeOutput.CheckedChanged

        If optSeaBreezeOutput.Checked Then
            tsbtnEditMMCodes.Visible = True
        Else
            tsbtnEditMMCodes.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The editor is shown modally and disposed afterwards, because a form shown with ShowDialog is
    ''' not disposed when it closes.
    ''' </summary>
    Private Sub tsbtnEditMMCodes_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnEditMMCodes.Click
        Dim fr As New FMMCodesEdit
        fr.ShowDialog()
        fr.Dispose()
    End Sub

    Private Sub tsbtnHelp_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnHelp.Click
        Dim strHelpAddress As String = "http://docs.example/nz-felt-reports-reader/"
        ' Any exception from starting the help viewer is caught and ignored, so on failure the
        ' button does nothing visible.
        Try
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                ' Mono's shell-execute does not open an address, so xdg-open is handed it.
                System.Diagnostics.Process.Start("xdg-open", strHelpAddress)
            Else
                System.Diagnostics.Process.Start(strHelpAddress)
            End If
        Catch eX As Exception
            Exit Try
        End Try

    End Sub

    ''' <summary>
    ''' Shared by both colour buttons, and a cancelled dialog changes nothing. The chosen colour
    ''' becomes the foreground of a sample label, which is the value FFrrMain_FormClosing saves and
    ''' DoHTMLIDFormatting reads for the ID style.
    ''' </summary>
    Private Sub ColourButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIDFontColour.Click, cmdHeadingFontColour.Click
        Dim colorDialog1 As New ColorDialog()
        Dim cmdButton As Button = DirectCast(sender, Button)

        With colorDialog1
            .AllowFullOpen = True
            .SolidColorOnly = True

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                If cmdButton.Name = cmdHeadingFontColour.Name Then
                    ' A blank heading sample is given text first so the new colour can be seen:
                    ' the report heading if one is entered, otherwise "Felt Reports".
                    If lblHeadTextColour.Text.Trim = "" Then
                        'set the sample text for the label to the actual heading
                        If txtReportHeading.Text.Trim > "" Then
                            lblHeadTextColour.Text = txtReportHeading.Text
                        Else
                            lblHeadTextColour.Text = "Felt Reports"
                        End If
                    End If

                    lblHeadTextColour.ForeColor = .Color
                Else
                    lblIDTextColour.ForeColor = .Color
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Stores the current results as one block in listStored. Blank results are ignored, and the
    ''' label shows how many blocks are waiting.
    ''' </summary>
    Private Sub cmdAddToStore_Click(sender As Object, e As System.EventArgs) Handles cmdAddToStore.Click
        If txtResults.Text.Trim > "" Then
            listStored.Add(txtResults.Text)
            lblStoredResults.Text = listStored.Count.ToString
        End If
    End Sub

    ''' <summary>
    ''' Joins the stored blocks in order, each followed by the chosen separator (the last block
    ''' too), replaces the results text with them and empties the store. With nothing stored, the
    ''' results text is left as it is. Unlike FFrrMain_FormClosing, the rule character here is taken
    ''' from the box untrimmed, so a leading space is used as it stands.
    ''' </summary>
    Private Sub cmdRetrieveStore_Click(sender As Object, e As System.EventArgs) Handles cmdRetrieveStore.Click
        Dim numberOfBreaks As Integer
        Dim thisEvent As String
        Dim sbFinalString As StringBuilder = New StringBuilder("")

        If listStored.Count > 0 Then
            txtResults.Text = ""
            For Each thisEvent In listStored
                sbFinalString.Append(thisEvent)

                If optEventSepHR.Checked Then
                    ' Example: 20 characters of "_" gives "<p>" followed by twenty underscores and
                    ' "</p>". An empty character box also gives "_".
                    sbFinalString.Append("<p>" + Strings.StrDup(CInt(nudHRChars.Value), (txtChar.Text & "_").Substring(0, 1)) + "</p>")
                Else
                    ' Line-break mode adds nudCRNumber.Value breaks plus one more: a count of 2
                    ' gives three newlines after each block, and 0 gives one.
                    For numberOfBreaks = 0 To CInt(nudCRNumber.Value) - 1
                        sbFinalString.Append(vbNewLine)
                    Next
                    sbFinalString.Append(vbNewLine)
                End If
            Next
            txtResults.Text = sbFinalString.ToString
            ' The store is cleared only after the combined text is built, and the count label then
            ' shows 0.
            listStored.Clear()

            lblStoredResults.Text = listStored.Count.ToString
        End If
    End Sub

    Private Sub tsbtnAbout_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnAbout.Click
        Dim sbMessage As New StringBuilder("New Zealand Felt Reports Reader" + vbNewLine + vbNewLine)
        'Show version information.
        sbMessage.Append("Version " + My.Application.Info.Version.Major.ToString() + ".")
        sbMessage.Append(My.Application.Info.Version.Minor.ToString() + ".")
        sbMessage.Append(My.Application.Info.Version.Revision.ToString() + ".")
        sbMessage.Append(" Build " + My.Application.Info.Version.Build.ToString() + vbNewLine + vbNewLine)

        sbMessage.Append("(C) 2013 Sample Works")

        MessageBox.Show(sbMessage.ToString, AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

    End Sub

#End Region

End Class
