' Lists earthquake events from the database, fetches felt-report GeoJSON files for them and turns
' them into result text, either one event at a time or several in a batch. A row click or the
' batch loop fills m_strDateTimeAsString, m_strNZDateTimeAsString and m_strLocation before
' ReadFeltFile runs. cSB is given a fresh SBPlaces before each ReadFeltFile call and is cleared
' afterwards. tsbtnMulti.Tag ("on" or "off") holds the selection mode, which decides whether a
' click records a row or whether cmdDBRows handles the selected rows. listStored collects result
' texts until the batch output is built, and is then emptied.
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports DORVENORConfiguration
Imports QVSCR = DORVENORCommonRoutines


Partial Public Class FFrrMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads cCommon.MagMwExists only on the first access. m_bMagMwChecked then marks the value as
    ''' cached, so later reads return m_bMagMwExists without calling cCommon again.
    ''' </summary>
    Private ReadOnly Property MagnitudeMwExists As Boolean
        Get
            If m_bMagMwChecked = False Then
                m_bMagMwExists = cCommon.MagMwExists
                m_bMagMwChecked = True
            End If
            Return m_bMagMwExists
        End Get
    End Property

    ''' <summary>
    ''' Builds a WHERE clause from the FDBDates choice and loads the rows into dgvEvents. A choice
    ''' of -1 cancels. Choices 0 to 3 pick today, the last 7 days, the last 30 days or a given
    ''' range. Choices 10 to 13 pick the same ranges and add FeltFlag = 1; for example, 11 gives
    ''' rows from seven days back with FeltFlag = 1.
    ''' </summary>
    Private Sub tsbtnLoadFromDB_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnLoadFromDB.Click

        Dim sSelectText As String = config.FetchSQLT(EnumSets.SQLTextID.SELECT_DEFAULT, "")
        Dim fr As FDBDates
        Dim DoIt As Boolean = True
        ' The configured SELECT text is followed directly by the table name and WHERE, so each
        ' Case below must append a complete condition.
        Dim sbSQL As New System.Text.StringBuilder(sSelectText & " tbl_GNTNZDataDORVENOR WHERE ")
        Dim DT As New DataTable
        Dim AOK As Boolean = False
        Dim strAllUserCols As String = ""
        Dim sErrorMessage As String = ""


        fr = New FDBDates
        fr.ShowDialog()

        Select Case fr.SelectedOption
            Case -1
                DoIt = False
            Case 0, 10 'all'
                ' The filter compares DateTimeAsString as text, so the ZuluDate format has to sort
                ' in the same order as the dates it stands for.
                sbSQL.Append("DateTimeAsString >= '" & Today.ToString(MGen.ZuluDate) & "'")
                If fr.SelectedOption = 10 Then
                    sbSQL.Append(" AND FeltFlag = 1")
                End If
            Case 1, 11 '1 week
                sbSQL.Append("DateTimeAsString >= '" & Today.AddDays(-7).ToString(MGen.ZuluDate) & "'")
                If fr.SelectedOption = 11 Then
                    sbSQL.Append(" AND FeltFlag = 1")
                End If
            Case 2, 12 'one month approx - 30 days'
                sbSQL.Append("DateTimeAsString >= '" & Today.AddDays(-30).ToString(MGen.ZuluDate) & "'")
                If fr.SelectedOption = 12 Then
                    sbSQL.Append(" AND FeltFlag = 1")
                End If
            Case 3, 13 'defined date range
                ' The upper bound comes from MGen.CreateEndDateZ and is inclusive (<=), unlike the
                ' single lower bound of the other choices.
                sbSQL.Append("(DateTimeAsString >= '" & fr.StartDate.ToString(MGen.ZuluDate) & "' AND DateTimeAsString <= '" & MGen.CreateEndDateZ(fr.EndDate) & "')")
                If fr.SelectedOption = 13 Then
                    sbSQL.Append(" AND FeltFlag = 1")
                End If
        End Select
        '' add an order by clause
        If DoIt Then
            sbSQL.Append(" ORDER BY DateTimeAsString DESC")
            ' AOK is checked afterwards to tell a loaded table from a failed query.
            DT = cCommon.SelectRowsIntoDataTable(sbSQL.ToString, AOK)
            If AOK Then
                dgvEvents.DataSource = DT
                ' Column positions depend on the order of the default SELECT, which DisplayCols
                ' names.
                If m_strUserCoordinatesFormat.Trim > "" Then
                    ' Number formats are applied only when the user setting is not blank, while
                    ' right alignment is applied in every case.
                    dgvEvents.Columns(DisplayCols.Latitude).DefaultCellStyle.Format = m_strUserCoordinatesFormat
                    dgvEvents.Columns(DisplayCols.Longitude).DefaultCellStyle.Format = m_strUserCoordinatesFormat
                End If
                dgvEvents.Columns(DisplayCols.Latitude).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvEvents.Columns(DisplayCols.Longitude).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                If m_strUserDepthFormat.Trim > "" Then
                    dgvEvents.Columns(DisplayCols.Depth).DefaultCellStyle.Format = m_strUserDepthFormat
                End If
                dgvEvents.Columns(DisplayCols.Depth).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                If m_strUserMagFormat.Trim > "" Then
                    dgvEvents.Columns(DisplayCols.Magnitude).DefaultCellStyle.Format = m_strUserMagFormat
                End If
                dgvEvents.Columns(DisplayCols.Magnitude).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvEvents.Columns(DisplayCols.Energy).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                Try
                    ' Any exception while reading the stored widths is treated as having no user
                    ' setting, and the built-in widths are used.
                    strAllUserCols = config.GetParameterForID(EnumSets.PValues.AllColumnWidths).ToString
                    m_bUserCols = True
                Catch ex As Exception
                    strAllUserCols = ""
                    m_bUserCols = False
                End Try


                ' The fallback list holds 21 widths, one per displayed column in DisplayCols
                ' order.
                If strAllUserCols.Trim = "" Then
                    strAllUserCols = "83|73|73|69|144|79|79|69|70|84|84|68|249|80|80|80|144|61|61|132|61"
                End If
                Dim sparts() As String = strAllUserCols.Split(CChar("|"))
                ' A stored list without exactly 21 parts is discarded in favour of the fallback,
                ' so the width loop below does not index past the array.
                If sparts.Length <> 21 Then
                    strAllUserCols = "83|73|73|69|144|79|79|69|70|84|84|68|249|80|80|80|144|61|61|132|61"
                    sparts = strAllUserCols.Split(CChar("|"))
                End If
                For i As Integer = 0 To dgvEvents.Columns.Count - 1
                    ' Val reads the leading number of each part, so an entry such as "83px" still
                    ' gives 83.
                    dgvEvents.Columns(i).Width = CInt(Val(sparts(i)))
                Next
                ' When no stored widths were found, the column fourth from the end is widened to
                ' 250, overriding the 132 in the fallback list.
                If m_bUserCols = False Then dgvEvents.Columns(dgvEvents.Columns.Count - 4).Width = 250

            Else
                ''show the error messages from the database
                If cCommon.OperationalErrors.Count > 0 Then
                    sErrorMessage = ""
                    For Each ED As QVSCR.CommonRoutines.ErrorData In cCommon.OperationalErrors
                        sErrorMessage &= ED.sMessage & vbCrLf
                    Next
                    MessageBox.Show(sErrorMessage, AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    cCommon.OperationalErrors.Clear()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Records the clicked event for single-event processing. Row index -1 is the header and is
    ''' ignored. The saved fields are cleared first, so in multi-select mode they stay empty.
    ''' </summary>
    Private Sub EventsGridCellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEvents.CellClick
        Dim strQuakeID As String = ""
        Dim sDateTime As String = ""
        Dim sbEvent As System.Text.StringBuilder
        Dim sparts() As String
        Dim sparts2() As String
        Dim TT As DateTime
        Dim TransferTime As DateTime
        sbEvent = New System.Text.StringBuilder("")
        m_strDateTimeAsString = ""
        m_strNZDateTimeAsString = ""
        m_strLocation = ""

        If e.RowIndex > -1 Then
            If tsbtnMulti.Tag.ToString = "off" Then
                strQuakeID = CStr(dgvEvents.Rows(e.RowIndex).Cells(DisplayCols.QuakeID).Value)
                txtGeoNetRef.Text = strQuakeID
                sDateTime = dgvEvents.Rows(e.RowIndex).Cells(DisplayCols.DateTimeAsString).Value.ToString ''use datetimeasstring
                ' The part before T has its dashes turned into slashes, and the part after T is
                ' cut at the first dot. So yyyy-MM-ddTHH:mm:ss.fff becomes yyyy/MM/dd HH:mm:ss,
                ' with the fraction dropped.
                sparts = sDateTime.Split(CChar("T"))
                sparts2 = sparts(1).Split(CChar("."))
                sbEvent.Append(sparts(0))
                sbEvent.Replace("-", "/")
                m_strDateTimeAsString = sbEvent.ToString & " " & sparts2(0)
                ' The parsed time is marked as UTC so that the conversion to the system's New
                ' Zealand zone applies that zone's offset, daylight saving included.
                TT = DateTime.SpecifyKind(CDate(m_strDateTimeAsString), DateTimeKind.Utc)
                TransferTime = TimeZoneInfo.ConvertTimeBySystemTimeZoneId(TT, "New Zealand Standard Time")
                m_strNZDateTimeAsString = (TransferTime.ToString("yyyy/MM/dd HH:mm:ss"))
                sbEvent.Length = 0
                sbEvent.Append(dgvEvents.Rows(e.RowIndex).Cells(DisplayCols.Location).Value.ToString)
                ' The {F} marker is removed from the location text before it is stored.
                sbEvent.Replace("{F}", "")
                m_strLocation = sbEvent.ToString

            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles multi-select mode. Clicks are ignored while m_bLoading is set. The Tag value is the
    ''' state that EventsGridCellClick and this handler read.
    ''' </summary>
    Private Sub tsbtnMulti_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnMulti.Click
        If m_bLoading = False Then
            If tsbtnMulti.Tag.ToString = "off" Then
                If listStored.Count > 0 Then
                    ' Answering Yes keeps the stored items, so cmdDBRows later appends its results
                    ' to them and outputs them together.
                    If MessageBox.Show("You have items in the store. Would you like to add them to the multiple event output?" & vbCrLf & vbCrLf & "Answering No will clear the stored items.", AppTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        listStored.Clear()
                    End If
                End If
                tsbtnMulti.Tag = "on"
                tsbtnMulti.Image = My.Resources.confirm_16
                tsbtnMulti.Text = "DB MultiSelect ON"
                dgvEvents.MultiSelect = True
                cmdAddToStore.Visible = False
                lblOR.Visible = True
                cmdDBRows.Visible = True
            Else
                tsbtnMulti.Tag = "off"
                tsbtnMulti.Image = My.Resources.cancel_16
                tsbtnMulti.Text = "DB MultiSelect OFF"
                dgvEvents.MultiSelect = False
                cmdAddToStore.Visible = True
                lblOR.Visible = False
                cmdDBRows.Visible = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' An empty return from DownloadEventFile means either no reference or a failed download, and
    ''' in that case nothing is read.
    ''' </summary>
    Private Sub cmdGet_Click(sender As System.Object, e As System.EventArgs) Handles cmdGet.Click
        Dim sImportedFile As String = ""

        If txtGeoNetRef.Text.Trim > "" Then
            sImportedFile = DownloadEventFile(txtGeoNetRef.Text.Trim)
            If sImportedFile.Trim > "" Then
                ' A new SBPlaces carries the reference through ReadFeltFile and is then cleared
                ' and dropped, so no state is kept between events.
                cSB = New SBPlaces()
                cSB.GNZRef = txtGeoNetRef.Text.Trim
                ReadFeltFile(sImportedFile)
                cSB.Clear()
                cSB = Nothing
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads a previously saved GeoJSON file instead of downloading one. The reference box is
    ''' filled from the chosen path before the same SBPlaces and ReadFeltFile sequence runs.
    ''' </summary>
    Private Sub GetPreviousDLFile(sender As System.Object, e As System.EventArgs) Handles cmdGetFile.Click
        '' check for existing file

        Dim local_file As String = ""
        With New Windows.Forms.OpenFileDialog
            .Filter = "GeoJSON files (*.geojson)|*.geojson"
            .FileName = ""
            Select Case .ShowDialog()
                Case Windows.Forms.DialogResult.OK
                    local_file = .FileName

            End Select
        End With
        If local_file.Trim > "" Then
            txtGeoNetRef.Text = MGen.FileOrExtensionFromPath(local_file, False)
            cSB = New SBPlaces()
            cSB.GNZRef = txtGeoNetRef.Text.Trim
            ReadFeltFile(local_file)
            cSB.Clear()
            cSB = Nothing
        End If


    End Sub
    ''' <summary>
    ''' Downloads the reference's .geojson file from the felt-report service into an Import folder
    ''' under the application data folder, creating the folder if it is missing. Returns the local
    ''' path, or an empty string when the reference is blank or the download fails.
    ''' </summary>
    Private Function DownloadEventFile(GeonetRef As String) As String
        Dim cQC As New DORVENORConfiguration.CommonApplicationData

        Dim source_dir As String = "http://www.geonet.org.nz/p/felt/services/reports/"
        Dim ext As String = ".geojson"
        Dim fullurl As String
        Dim local_file As String = ""
        fullurl = ""

        If GeonetRef.Trim > "" Then
            fullurl = source_dir & GeonetRef.Trim & ext
            If My.Computer.FileSystem.DirectoryExists(cQC.ApplicationFolderPath & "\DORVENOR Data Folder\Import") = False Then
                My.Computer.FileSystem.CreateDirectory(cQC.ApplicationFolderPath & "\DORVENOR Data Folder\Import")
            End If
            ' The local file is named from txtGeoNetRef rather than from GeonetRef, so callers set
            ' the text box to the same reference first, as both callers do.
            local_file = cQC.ApplicationFolderPath & "\DORVENOR Data Folder\Import\" & txtGeoNetRef.Text.Trim & ext
            If MGen.DownloadDataFile(fullurl, local_file) = False Then local_file = ""
        End If
        Return local_file
    End Function

    ''' <summary>
    ''' Processes every selected row in the same way as a single click: it parses the time and
    ''' location, downloads the file and reads it. Each non-blank txtResults text is added to
    ''' listStored, and the stored texts are then joined into one output.
    ''' </summary>
    Private Sub cmdDBRows_Click(sender As System.Object, e As System.EventArgs) Handles cmdDBRows.Click

        Dim sQuakeID As String = ""
        Dim sparts() As String
        Dim sparts2() As String
        Dim sDateTime As String = ""
        Dim sImportedFile As String = ""

        Dim s As String
        Dim sb As New System.Text.StringBuilder("")
        If dgvEvents.Rows.Count > 0 Then
            If dgvEvents.SelectedRows.Count > 0 Then
                ' This first instance makes sure cSB is not Nothing when cSB.Clear runs for a row
                ' whose download failed. A downloaded row replaces it with its own instance.
                cSB = New SBPlaces
                For Each row As DataGridViewRow In dgvEvents.SelectedRows
                    m_strDateTimeAsString = ""
                    m_strNZDateTimeAsString = ""
                    m_strLocation = ""
                    sQuakeID = CStr(row.Cells(DisplayCols.QuakeID).Value)
                    txtGeoNetRef.Text = sQuakeID
                    sDateTime = row.Cells(DisplayCols.DateTimeAsString).Value.ToString
                    sparts = sDateTime.Split(CChar("T"))
                    sparts2 = sparts(1).Split(CChar("."))
                    sb.Length = 0
                    sb.Append(sparts(0))
                    sb.Replace("-", "/")
                    m_strDateTimeAsString = sb.ToString & " " & sparts2(0)
                    Dim TT As DateTime = DateTime.SpecifyKind(CDate(m_strDateTimeAsString), DateTimeKind.Utc)
                    Dim TransferTime As DateTime = TimeZoneInfo.ConvertTimeBySystemTimeZoneId(TT, "New Zealand Standard Time")
                    m_strNZDateTimeAsString = (TransferTime.ToString("yyyy/MM/dd HH:mm:ss"))
                    sb.Length = 0
                    sb.Append(row.Cells(DisplayCols.Location).Value.ToString)
                    sb.Replace("{F}", "")
                    m_strLocation = sb.ToString
                    sImportedFile = DownloadEventFile(sQuakeID)
                    If sImportedFile.Trim > "" Then
                        cSB = New SBPlaces()
                        cSB.GNZRef = sQuakeID
                        cSB.NoFirstBlock = chkNoParaFirst.Checked
                        cSB.BlockedParagraphs = chkBlockParas.Checked
                        ReadFeltFile(sImportedFile)
                        If txtResults.Text.Trim > "" Then
                            listStored.Add(txtResults.Text)
                            lblStoredResults.Text = listStored.Count.ToString
                            ' DoEvents lets the stored-count label repaint during a long batch.
                            Application.DoEvents()
                        End If
                    End If
                    cSB.Clear()

                Next
                cSB = Nothing
                ' The interim message is shown, and pumped with DoEvents, before the possibly long
                ' join so the user sees progress.
                txtResults.Text = "Building the output, please wait...."
                Application.DoEvents()

                ''now process the multiples
                sb.Length = 0
                If txtReportHeading.Text.Trim > "" Then
                    sb.Append(DoHTMLTitleFormatting(txtReportHeading.Text.Trim))
                End If
                For Each s In listStored
                    sb.Append(s)
                    If optEventSepHR.Checked Then
                        ' The separator is a paragraph of nudHRChars copies of the first character
                        ' of txtChar, or of "_" when txtChar is empty. A value of 5 with "-" gives
                        ' <p>-----</p>.
                        sb.Append("<p>" & StrDup(CInt(nudHRChars.Value), (txtChar.Text & "_").Substring(0, 1)) & "</p>" & vbCrLf)
                    Else
                        ' The blank-line separator adds nudCRNumber line breaks plus one more, so
                        ' a value of 2 gives three line breaks after each event.
                        For i As Integer = 0 To CInt(nudCRNumber.Value) - 1
                            sb.Append(vbCrLf)
                        Next
                        sb.Append(vbCrLf)
                    End If
                Next
                ' The store is emptied once its texts are in the output, so the next batch starts
                ' fresh.
                listStored.Clear()
                lblStoredResults.Text = listStored.Count.ToString
                txtResults.Text = sb.ToString
                Application.DoEvents()
            Else
                ' Reached when rows are loaded but none are selected.
                MessageBox.Show("No rows have been selected!", AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            ' Reached when the grid has no rows, which usually means the database load has not
            ' been run.
            MessageBox.Show("You have not initialised the database rows!", AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

End Class
