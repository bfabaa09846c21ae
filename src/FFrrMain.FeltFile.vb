' Parses a felt-reports JSON file into the form's cSB object and writes it out as text for the
' results box, and builds heading markup from the form's heading options. ReadFeltFile walks the
' JSON with a Newtonsoft token reader. It remembers the last property name and a few section
' flags, so each later scalar value lands on the right field of cSB or of the place most recently
' added to it. It then formats cSB either as a per-place listing or as a summary that also draws
' on form fields holding times and location, and clears those fields afterwards.
' DoHTMLTitleFormatting only reads form controls and returns a string.
Option Explicit On
Option Infer Off
Option Strict On

Imports Newtonsoft.Json
Imports System.Text

Partial Public Class FFrrMain
    Inherits System.Windows.Forms.Form

#Region "Private Functions"

    ''' <summary>
    ''' Fills cSB from the file and then replaces txtResults with the formatted text. Nothing here
    ''' clears cSB first, so any places and counts already in it are kept and added to. File or
    ''' parse errors are not caught and pass to the caller.
    ''' </summary>
    Private Sub ReadFeltFile(ByVal FileName As String)
        ' Used only to decide whether a separator line goes between places. It is set when either
        ' MMI option is ticked.
        Dim bNewPlaceCreated As Boolean = False
        Dim strCoords() As String
        ' Set when a property name is one whose next scalar value should be stored. Cleared after
        ' any scalar value, or by an unrecognised property name.
        Dim bExpectValue As Boolean = False
        ' Marks that the next scalar value follows a "coordinates" property. That one value is
        ' consumed without being stored.
        Dim bCoords As Boolean = False
        ' Turns on at the "quake" property and is never turned off. From then on, element
        ' separators stop creating places, and unexpected values are checked for depth, magnitude,
        ' lon and lat.
        Dim bGeoData As Boolean = False
        ' Replaced by the LookUpAll result in both summary layouts; only its SubAreaNumber is
        ' used.
        Dim mGeoData As New CFEGLLookup.GeoDat
        Dim intIndex As Integer = 0
        'OK, now we read the file
        Dim strJSON As String = ""
        Dim sbJSON As New StringBuilder("")
        ' Holds the raw property name waiting for its value. It is lowercased only when compared,
        ' so the original case is kept here.
        Dim strLastText As String = ""
        ' Key that cSB.Add returned for the place now being filled. Per-place values are written
        ' through cSB.Item with this key, so they always go to the most recently added place.
        Dim strSBReferenceID As String = ""
        Dim reader As JsonTextReader

        ' The whole file is loaded into memory and then read token by token from a StringReader.
        strJSON = IO.File.ReadAllText(FileName)
        reader = New JsonTextReader(New IO.StringReader(strJSON))
        Do While reader.Read
            ' Only tokens that carry a value are processed; all other tokens are skipped by this
            ' test.
            If Not reader.Value Is Nothing Then
                Select Case reader.TokenType
                    Case JsonToken.StartObject
                        strLastText = CType(reader.Value, String)
                    Case JsonToken.EndObject
                    Case JsonToken.PropertyName
                        ' the count of a report
                        Select Case reader.Value.ToString.ToLower
                            ' The property name is lowercased before matching, so every settings
                            ' token must be lowercase to match at all.
                            Case My.Settings.elementSeparatorToken
                                ' Outside the quake section each separator starts a new place in
                                ' cSB. Inside it, the key is blanked so no place is created for
                                ' quake elements.
                                If Not bGeoData Then
                                    strSBReferenceID = cSB.Add
                                    bCoords = False
                                Else
                                    strSBReferenceID = ""
                                End If
                            ' These names are only recorded here. At the value stage, felt count
                            ' and place name match settings tokens, but the MMI, minimum and total
                            ' values are matched against the literals "mm", "mmmin" and "total".
                            ' Those settings must lower to exactly those strings, or their values
                            ' are dropped.
                            Case My.Settings.feltCountToken
                                strLastText = CStr(reader.Value)
                                bExpectValue = True
                            Case My.Settings.mmiLevelToken
                                strLastText = CStr(reader.Value)
                                bExpectValue = True
                            Case My.Settings.mmiMinLevelToken
                                strLastText = CStr(reader.Value)
                                bExpectValue = True
                            Case My.Settings.OverallTotalToken
                                strLastText = CStr(reader.Value)
                                bExpectValue = True
                            Case My.Settings.placeNameToken
                                strLastText = CStr(reader.Value)
                                bExpectValue = True
                            Case "geometry"
                                'This comes before the "felt_reports; lets not, for the moment worry about it
                            Case "quake"
                                ' Everything after this point in the file is treated as quake
                                ' data.
                                bGeoData = True
                            Case "coordinates"
                                bCoords = True
                            ' lon and lat are remembered only inside the quake section; elsewhere
                            ' they leave strLastText unchanged.
                            Case "lon"
                                If bGeoData Then
                                    strLastText = CStr(reader.Value)
                                End If
                            Case "lat"
                                If bGeoData Then
                                    strLastText = CStr(reader.Value)
                                End If
                            Case Else
                                ' Does the property name contain the work ReportsCount
                                If CType(reader.Value, String).ToLower.Contains(My.Settings.ReportsCountToken) Then
                                    strLastText = CStr(reader.Value)
                                    bExpectValue = True
                                Else
                                    ' An unrecognised name cancels any pending expectation, so a
                                    ' stale name cannot capture a later value.
                                    bExpectValue = False
                                End If
                        End Select
                    Case JsonToken.StartArray
                    Case JsonToken.EndArray
                        'Skip when we hit and end array token
                    Case JsonToken.StartConstructor, JsonToken.EndConstructor
                        'What do we do with constructors?
                    Case JsonToken.Comment
                    Case JsonToken.Date
                        'Do nothing with dates - Occurs as a result of ReadAsDate function
                    Case JsonToken.[Integer], JsonToken.Float, JsonToken.String
                        ' Now we continue and process the value
                        If bExpectValue = True Then
                            ' The remembered name decides the target. Felt count, place name, MMI
                            ' and minimum MMI go to the current place; the level counts and total
                            ' go to cSB as a whole.
                            Select Case strLastText.ToLower
                                Case My.Settings.feltCountToken
                                    ' CInt accepts integer, float or numeric string values. A
                                    ' float is rounded and a non-numeric string throws.
                                    cSB.Item(strSBReferenceID).CountOfFelt = CInt(reader.Value)
                                Case My.Settings.placeNameToken
                                    cSB.Item(strSBReferenceID).PlaceName = reader.Value.ToString
                                Case "mm"
                                    cSB.Item(strSBReferenceID).MMLevel = CInt(reader.Value)
                                Case "mmmin"
                                    cSB.Item(strSBReferenceID).MMMinLevel = CInt(reader.Value)
                                Case "mm1reportscount"
                                    ' Level counts are file-wide values on cSB, not per place, so
                                    ' a later occurrence overwrites an earlier one.
                                    cSB.MM01LevelCount = CInt(reader.Value)
                                Case "mm2reportscount"
                                    cSB.MM02LevelCount = CInt(reader.Value)
                                Case "mm3reportscount"
                                    cSB.MM03LevelCount = CInt(reader.Value)
                                Case "mm4reportscount"
                                    cSB.MM04LevelCount = CInt(reader.Value)
                                Case "mm5reportscount"
                                    cSB.MM05LevelCount = CInt(reader.Value)
                                Case "mm6reportscount"
                                    cSB.MM06LevelCount = CInt(reader.Value)
                                Case "mm7reportscount"
                                    cSB.MM07LevelCount = CInt(reader.Value)
                                Case "mm8reportscount"
                                    cSB.MM08LevelCount = CInt(reader.Value)
                                Case "mm9reportscount"
                                    cSB.MM09LevelCount = CInt(reader.Value)
                                Case "mm10reportscount"
                                    cSB.MM10LevelCount = CInt(reader.Value)
                                Case "mm11reportscount"
                                    cSB.MM11LevelCount = CInt(reader.Value)
                                Case "mm12reportscount"
                                    cSB.MM12LevelCount = CInt(reader.Value)
                                Case "total"
                                    cSB.OACount = CInt(reader.Value)
                            End Select
                        ElseIf bCoords = True Then
                            'We do nothing as reader should only have found one value
                            bCoords = False
                        ElseIf bGeoData Then

                            ' Depth and magnitude arrive as strings of the form "label: number".
                            ' For example, "depth: 12.5 km" splits to " 12.5 km", and Val reads
                            ' 12.5. The string must contain a colon, because index 1 of the split
                            ' is read.
                            If reader.Value.ToString.ToLower.Contains("depth") Then
                                strCoords = reader.Value.ToString.Split(CChar(":"))
                                cSB.Depth = CDec(Val(strCoords(1)))
                            ElseIf reader.Value.ToString.ToLower.Contains("magnitude") Then
                                strCoords = reader.Value.ToString.Split(CChar(":"))
                                cSB.Magnitude = CDec(Val(strCoords(1)))
                            Else
                                ' Plain numeric values in the quake section are stored as
                                ' longitude or latitude, according to the last lon or lat property
                                ' name.
                                Select Case strLastText.ToLower
                                    Case "lon"
                                        cSB.Longitude = CDec(Val(reader.Value))
                                    Case "lat"
                                        cSB.Latitude = CDec(Val(reader.Value))
                                End Select
                            End If

                        End If
                        ' Each property name claims at most one scalar value; both are reset
                        ' whatever branch ran.
                        strLastText = ""
                        bExpectValue = False
                    Case JsonToken.Boolean, JsonToken.Bytes, JsonToken.Null, JsonToken.Raw, JsonToken.Undefined
                        ' not really interested in any of these
                End Select
            End If
        Loop
        ' The message is shown and pending window messages are processed so it paints before the
        ' output is built.
        Me.txtResults.Text = "Working, please wait...."
        Application.DoEvents()

        ' Plain listing layout; the other branch builds the summary layouts.
        If optNormalOutput.Checked Then
            intIndex = 0
            ' With either MMI option ticked, each place becomes a block, and blocks after the
            ' first are separated by a rule line.
            If Me.chkMMILevel.Checked OrElse chkMMIMinLevel.Checked Then
                bNewPlaceCreated = True
            End If
            ' Only display reportID (GUID) if we are in multi mode!
            If Me.tsbtnMulti.Tag.ToString = "on" Then
                sbJSON.Append("Report ID: " & cSB.GNZRef & vbNewLine)
            End If
            If Me.chkOverallTotal.Checked Then
                sbJSON.Append("Total Count: " & cSB.OACount.ToString & vbNewLine)
            End If
            If Me.chkReportsCounts.Checked Then
                ' Counts are listed from level 12 down to 1, and zero counts are left out.
                If cSB.MM12LevelCount > 0 Then sbJSON.Append("mm12ReportsCount: " & cSB.MM12LevelCount & vbNewLine)
                If cSB.MM11LevelCount > 0 Then sbJSON.Append("mm11ReportsCount: " & cSB.MM11LevelCount & vbNewLine)
                If cSB.MM10LevelCount > 0 Then sbJSON.Append("mm10ReportsCount: " & cSB.MM10LevelCount & vbNewLine)
                If cSB.MM09LevelCount > 0 Then sbJSON.Append("mm9ReportsCount: " & cSB.MM09LevelCount & vbNewLine)
                If cSB.MM08LevelCount > 0 Then sbJSON.Append("mm8ReportsCount: " & cSB.MM08LevelCount & vbNewLine)
                If cSB.MM07LevelCount > 0 Then sbJSON.Append("mm7ReportsCount: " & cSB.MM07LevelCount & vbNewLine)
                If cSB.MM06LevelCount > 0 Then sbJSON.Append("mm6ReportsCount: " & cSB.MM06LevelCount & vbNewLine)
                If cSB.MM05LevelCount > 0 Then sbJSON.Append("mm5ReportsCount: " & cSB.MM05LevelCount & vbNewLine)
                If cSB.MM04LevelCount > 0 Then sbJSON.Append("mm4ReportsCount: " & cSB.MM04LevelCount & vbNewLine)
                If cSB.MM03LevelCount > 0 Then sbJSON.Append("mm3ReportsCount: " & cSB.MM03LevelCount & vbNewLine)
                If cSB.MM02LevelCount > 0 Then sbJSON.Append("mm2ReportsCount " & cSB.MM02LevelCount & vbNewLine)
                If cSB.MM01LevelCount > 0 Then sbJSON.Append("mm1ReportsCount " & cSB.MM01LevelCount & vbNewLine)
            End If
            Dim CurrentPlace As SBPlace
            Dim placeNames As System.Collections.IEnumerator
            ' The enumerator is reset before use so the walk starts at the first place.
            placeNames = cSB.GetEnumerator
            placeNames.Reset()
            Do While placeNames.MoveNext
                CurrentPlace = CType(placeNames.Current, SBPlace)
                If intIndex > 0 Then
                    'What do we do if we ask for place names only or a breakdown by MMLevel? - answer next line
                    If bNewPlaceCreated = True Then sbJSON.Append("__________________________________________" & vbNewLine & vbNewLine)
                End If
                ' If only the minimum-level option is ticked, no MMI line is written, although
                ' separators still appear.
                If chkMMILevel.Checked And chkMMIMinLevel.Checked Then
                    sbJSON.Append("MMI level: " & CurrentPlace.MMLevel.ToString & " (min level: " & CurrentPlace.MMMinLevel.ToString & ")" & vbNewLine)
                ElseIf chkMMILevel.Checked And chkMMIMinLevel.Checked = False Then
                    sbJSON.Append("MMI level: " & CurrentPlace.MMLevel.ToString & vbNewLine)
                End If
                intIndex += 1
                ' Place text depends on three options. For example, a count of 3 at place "X" with
                ' brackets and the place token suppressed gives "X [3]". Without brackets, the
                ' count goes on its own line before the name.
                If chkNameOfPlace.Checked Then
                    If chkCountFelt.Checked Then
                        If Not chkCountInBrackets.Checked Then
                            sbJSON.Append("Count: " & CurrentPlace.CountOfFelt.ToString & vbNewLine)
                            If chkSuppressPlaceToken.Checked = True Then
                                sbJSON.Append(CurrentPlace.PlaceName & vbNewLine)
                            Else
                                sbJSON.Append("Place: " & CurrentPlace.PlaceName & vbNewLine)
                            End If
                        Else
                            If chkSuppressPlaceToken.Checked = True Then
                                sbJSON.Append(CurrentPlace.PlaceName & " [" & CurrentPlace.CountOfFelt.ToString & "]" & vbNewLine)
                            Else
                                sbJSON.Append("Place: " & CurrentPlace.PlaceName & " [" & CurrentPlace.CountOfFelt.ToString & "]" & vbNewLine)
                            End If
                        End If
                    Else
                        If chkSuppressPlaceToken.Checked = True Then
                            sbJSON.Append(CurrentPlace.PlaceName & vbNewLine)
                        Else
                            sbJSON.Append("Place: " & CurrentPlace.PlaceName & vbNewLine)
                        End If
                    End If
                End If
            Loop
            CurrentPlace = Nothing
        Else
            ' Summary layout. Without categories it always writes the full block; with categories
            ' it writes only when the total count is above zero.
            If Not Me.chkSBCategories.Checked Then
                sbJSON.Append(DoHTMLIDFormatting("Public ID: ", cSB.GNZRef))
                sbJSON.Append("Universal Time: " & m_strDateTimeAsString & vbNewLine)
                ' An empty local time string gives a placeholder label. Otherwise the string must
                ' convert with CDate so its time zone name can be looked up.
                If m_strNZDateTimeAsString.Trim = "" Then
                    sbJSON.Append("Local time (NZ??): " & vbNewLine)
                Else
                    sbJSON.Append("Local time (" & GetTimeZoneName(CDate(m_strNZDateTimeAsString)) & "): " & m_strNZDateTimeAsString & vbNewLine)
                End If
                ' Latitude and longitude are shown unsigned with a hemisphere letter. For example,
                ' -41.29 gives "41.29&deg;S".
                sbJSON.Append("Latitude, Longitude: " & Format(Math.Abs(cSB.Latitude), "0.00") & CStr(IIf(cSB.Latitude < 0, "&deg;S", "&deg;N")) & ", " & Format(Math.Abs(cSB.Longitude), "0.00") & CStr(IIf(cSB.Longitude < 0, "&deg;W", "&deg;E")) & vbNewLine)
                ' The area lookup uses the coordinates parsed from the quake section, and its
                ' sub-area number is appended after the stored location text.
                mGeoData = cFEGL.LookUpAll(cSB.Latitude, cSB.Longitude, True)
                sbJSON.Append("Location: " & m_strLocation.Trim & " - [GL" & mGeoData.SubAreaNumber.ToString & "]" & vbNewLine)
                sbJSON.Append("Depth: " & cSB.Depth.ToString & " Km" & vbNewLine)
                sbJSON.Append("Magnitude: " & cSB.Magnitude.ToString & vbNewLine)
                sbJSON.Append("Felt Reports; " & vbNewLine)
                ' Same descending, non-zero rule as the plain listing, but each line is labelled
                ' with the settings code for that level.
                If cSB.MM12LevelCount > 0 Then sbJSON.Append(My.Settings.MM12Code & " " & cSB.MM12LevelCount & vbNewLine)
                If cSB.MM11LevelCount > 0 Then sbJSON.Append(My.Settings.MM11Code & " " & cSB.MM11LevelCount & vbNewLine)
                If cSB.MM10LevelCount > 0 Then sbJSON.Append(My.Settings.MM10Code & " " & cSB.MM10LevelCount & vbNewLine)
                If cSB.MM09LevelCount > 0 Then sbJSON.Append(My.Settings.MM09Code & " " & cSB.MM09LevelCount & vbNewLine)
                If cSB.MM08LevelCount > 0 Then sbJSON.Append(My.Settings.MM08Code & " " & cSB.MM08LevelCount & vbNewLine)
                If cSB.MM07LevelCount > 0 Then sbJSON.Append(My.Settings.MM07Code & " " & cSB.MM07LevelCount & vbNewLine)
                If cSB.MM06LevelCount > 0 Then sbJSON.Append(My.Settings.MM06Code & " " & cSB.MM06LevelCount & vbNewLine)
                If cSB.MM05LevelCount > 0 Then sbJSON.Append(My.Settings.MM05Code & " " & cSB.MM05LevelCount & vbNewLine)
                If cSB.MM04LevelCount > 0 Then sbJSON.Append(My.Settings.MM04Code & " " & cSB.MM04LevelCount & vbNewLine)
                If cSB.MM03LevelCount > 0 Then sbJSON.Append(My.Settings.MM03Code & " " & cSB.MM03LevelCount & vbNewLine)
                If cSB.MM02LevelCount > 0 Then sbJSON.Append(My.Settings.MM02Code & " " & cSB.MM02LevelCount & vbNewLine)
                If cSB.MM01LevelCount > 0 Then sbJSON.Append(My.Settings.MM01Code & " " & cSB.MM01LevelCount & vbNewLine)
                If cSB.OACount > 0 Then
                    sbJSON.Append("Total " & cSB.OACount.ToString & vbNewLine)
                End If
                ' Place details come from cSB's own formatted string rather than from walking the
                ' places here.
                sbJSON.Append(cSB.PlaceNameString & vbNewLine)
            Else
                ' When the total is zero or less nothing is appended, so the results box ends up
                ' empty.
                If cSB.OACount > 0 Then
                    sbJSON.Append(DoHTMLIDFormatting("Public ID: ", cSB.GNZRef))
                    sbJSON.Append("Universal Time: " & m_strDateTimeAsString & vbNewLine)
                    If m_strNZDateTimeAsString.Trim = "" Then
                        sbJSON.Append("Local time (NZ??): " & vbNewLine)
                    Else
                        sbJSON.Append("Local time (" & GetTimeZoneName(CDate(m_strNZDateTimeAsString)) & "): " & m_strNZDateTimeAsString & vbNewLine)
                    End If
                    sbJSON.Append("Latitude, Longitude: " & Format(Math.Abs(cSB.Latitude), "0.00") & CStr(IIf(cSB.Latitude < 0, "&deg;S", "&deg;N")) & ", " & Format(Math.Abs(cSB.Longitude), "0.00") & CStr(IIf(cSB.Longitude < 0, "&deg;W", "&deg;E")) & vbNewLine)
                    mGeoData = cFEGL.LookUpAll(cSB.Latitude, cSB.Longitude, True)
                    sbJSON.Append("Location: " & m_strLocation.Trim & " - [GL" & mGeoData.SubAreaNumber.ToString & "]" & vbNewLine)
                    sbJSON.Append("Depth: " & cSB.Depth.ToString & " Km" & vbNewLine)
                    sbJSON.Append("Magnitude: " & cSB.Magnitude.ToString & vbNewLine)
                    sbJSON.Append("Reported Felt as " & vbNewLine)
                    ' Places come pre-grouped from cSB's categorised string; the total follows
                    ' them rather than preceding them.
                    sbJSON.Append(cSB.CategorisedPlaceNameString & vbNewLine)
                    If cSB.OACount > 0 Then
                        sbJSON.Append("Total " & cSB.OACount.ToString & vbNewLine)
                    End If
                End If
            End If
        End If
        ' The results box is overwritten, not appended to.
        Me.txtResults.Text = sbJSON.ToString
        ' The time and location fields are cleared once used, so a later call does not show this
        ' event's values unless they are set again.
        m_strDateTimeAsString = ""
        m_strNZDateTimeAsString = ""
        m_strLocation = ""
    End Sub

    ''' <summary>
    ''' Wraps the text in markup chosen by the heading options and always ends it with a newline.
    ''' Either a heading element is used, or a styled span, or only the inline tags.
    ''' </summary>
    Private Function DoHTMLTitleFormatting(ByVal Text1ToFormat As String) As String
        Dim sbTitleFormatted As New System.Text.StringBuilder("")

        If chkHeadHTML.Checked Then
            ' h3 is the fallback when neither H1 nor H2 is chosen; the closing tag repeats the
            ' same test so it always matches.
            If optH1Head.Checked Then
                sbTitleFormatted.Append("<h1>")
            ElseIf optH2Head.Checked Then
                sbTitleFormatted.Append("<h2>")
            Else
                sbTitleFormatted.Append("<h3>")
            End If
            ' Inline tags open as strong, em, u and close in reverse order so they nest properly.
            If chkHeadStrong.Checked Then sbTitleFormatted.Append("<strong>")
            If chkHeadItalic.Checked Then sbTitleFormatted.Append("<em>")
            If chkHeadUnderline.Checked Then sbTitleFormatted.Append("<u>")
            sbTitleFormatted.Append(Text1ToFormat)
            If chkHeadUnderline.Checked Then sbTitleFormatted.Append("</u>")
            If chkHeadItalic.Checked Then sbTitleFormatted.Append("</em>")
            If chkHeadStrong.Checked Then sbTitleFormatted.Append("</strong>")
            If optH1Head.Checked Then
                sbTitleFormatted.Append("</h1>")
            ElseIf optH2Head.Checked Then
                sbTitleFormatted.Append("</h2>")
            Else
                sbTitleFormatted.Append("</h3>")
            End If

        Else
            If chkHeadSized.Checked Then
                sbTitleFormatted.Append("<span style=""")
                ' Each style part is added only when it differs from the default. For example,
                ' 120% with a non-black colour gives font-size:120%; followed by the colour's HTML
                ' form. With neither, the style attribute is empty.
                If nudHeadPercent.Value <> 100 Then sbTitleFormatted.Append("font-size:" & nudHeadPercent.Value.ToString.Trim & "%;")
                If lblHeadTextColour.ForeColor <> System.Drawing.Color.Black Then sbTitleFormatted.Append("color:" & ColorTranslator.ToHtml(lblHeadTextColour.ForeColor) & ";")
                ' Closes the style attribute and the opening span tag; the inline tags and text
                ' follow inside the span.
                sbTitleFormatted.Append(""">")
                If chkHeadStrong.Checked Then sbTitleFormatted.Append("<strong>")
                If chkHeadItalic.Checked Then sbTitleFormatted.Append("<em>")
                If chkHeadUnderline.Checked Then sbTitleFormatted.Append("<u>")
                sbTitleFormatted.Append(Text1ToFormat)
                If chkHeadUnderline.Checked Then sbTitleFormatted.Append("</u>")
                If chkHeadItalic.Checked Then sbTitleFormatted.Append("</em>")
                If chkHeadStrong.Checked Then sbTitleFormatted.Append("</strong>")
                sbTitleFormatted.Append("</span>")
            Else
                If chkHeadStrong.Checked Then sbTitleFormatted.Append("<strong>")
                If chkHeadItalic.Checked Then sbTitleFormatted.Append("<em>")
                If chkHeadUnderline.Checked Then sbTitleFormatted.Append("<u>")
                sbTitleFormatted.Append(Text1ToFormat)
                If chkHeadUnderline.Checked Then sbTitleFormatted.Append("</u>")
                If chkHeadItalic.Checked Then sbTitleFormatted.Append("</em>")
                If chkHeadStrong.Checked Then sbTitleFormatted.Append("</strong>")

            End If
        End If
        ' The newline is added in every branch, so callers get one line per heading.
        sbTitleFormatted.Append(vbNewLine)
        Return sbTitleFormatted.ToString
    End Function

#End Region

End Class
