''' <summary>
''' Drives the main form and its dialogs through the felt-report jobs: starting and restoring
''' settings, loading events from the database, picking and downloading an event, building
''' multi-event output, editing the intensity codes and reading a local file. The form cases run
''' inside UiHost.Run and set Settings, and often a database through MakeDatabase, before OpenMain,
''' so the form opens with them. Handlers for dialogs and message boxes are registered with Answer
''' or AnswerMessageBoxes before the click that opens them. Results are checked through the form's
''' controls, through Settings after Reload, and through the files written under DataFolder.
''' </summary>
<Collection("UI")>
Public Class FeltTests

    ''' <summary>
    ''' Builds the path under DataFolder where a downloaded event's GeoJSON is expected, for example
    ''' Import/2026p100001.geojson for reference 2026p100001.
    ''' </summary>
    Private Function ImportedFile(ByVal reference As String) As String
        Return Path.Combine(DataFolder, "DORVENOR Data Folder", "Import", reference & ".geojson")
    End Function

    <Fact>
    Public Sub MainFormStartsAndRestoresItsSettings()
        UiHost.Run(Sub()
                       Using program As Process = Process.Start(New ProcessStartInfo("mono", Path.Combine(TestFolder, "MelraRen.exe")) With {.UseShellExecute = False})
                           ' WaitForExit returning False after five seconds means the program was
                           ' still running, so it started without failing; it is then killed
                           ' because nothing else would end it.
                           Assert.False(program.WaitForExit(5000))
                           program.Kill()
                       End Using

                       ' These values are set before OpenMain so the assertions below can show
                       ' that the form restores each of them when it opens.
                       With Settings
                           .DBMulti = True
                           .outputStyleValue = 1
                           .ReportHeading = "Weekly felt reports"
                       End With
                       Dim fMain As FFrrMain = OpenMain()
                       ' DBMulti = True is expected to show as the multi button tagged "on" and
                       ' the database-rows button visible; outputStyleValue 1 is expected to
                       ' select the SeaBreeze output option.
                       Assert.Equal("on", fMain.tsbtnMulti.Tag)
                       Assert.True(fMain.cmdDBRows.Visible)
                       Assert.True(fMain.optSeaBreezeOutput.Checked)
                       Assert.Equal("Weekly felt reports", fMain.txtReportHeading.Text)

                       fMain.txtReportHeading.Text = "Monthly felt reports"
                       fMain.Close()
                       ' Reload rereads the saved settings, so this passes only if closing the
                       ' form saved the edited heading.
                       Settings.Reload()
                       Assert.Equal("Monthly felt reports", Settings.ReportHeading)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AFirstStartKeepsTheInstalledTextSettings()
        UiHost.Run(Sub()
                       ' Every saved user.config under XDG_DATA_HOME is deleted so the next
                       ' MySettings starts as on a first run, from the installed defaults.
                       For Each userConfig As String In Directory.GetFiles(Environment.GetEnvironmentVariable("XDG_DATA_HOME"), "user.config", SearchOption.AllDirectories)
                           File.Delete(userConfig)
                       Next
                       Dim firstStart As New Global.MelraRen.My.MySettings
                       firstStart.Save()

                       ' A second instance reads back what the first one saved, so these checks
                       ' show that a first Save keeps the installed text values rather than
                       ' storing them empty.
                       Dim nextStart As New Global.MelraRen.My.MySettings
                       Assert.Equal("id", nextStart.elementSeparatorToken)
                       Assert.Equal("place", nextStart.placeNameToken)
                       Assert.Equal("Moderate", nextStart.MM04Code)
                   End Sub)
    End Sub

    <Fact>
    Public Sub LoadFromDatabaseListsTheFeltEventsOfTheLastSevenDaysNewestFirst()
        UiHost.Run(Sub()
                       ' From the expected list, only rows whose third value is 1 and whose second
                       ' value falls inside the last seven days are listed: 000002 has a third
                       ' value of 0 and 000004 has 20, so both drop out, and 000001 (1) comes
                       ' before 000003 (3) as the newer.
                       MakeDatabase(True, {"2026p000003", 3, 1, "Napier"}, {"2026p000001", 1, 1, "Wellington"},
                                    {"2026p000002", 2, 0, "Nelson"}, {"2026p000004", 20, 1, "Gisborne"})
                       Dim fMain As FFrrMain = OpenMain()
                       ' The handler is registered before the load button is pressed, because the
                       ' dates dialog opens during that click.
                       Answer(Function(f) TypeOf f Is FDBDates,
                              Sub(f)
                                  Dim fDates As FDBDates = CType(f, FDBDates)
                                  fDates.opt7Days.Checked = True
                                  Assert.Contains("7 days may have a part value of an 8th day", fDates.lblMiniHelp.Text)
                                  ' Clicking the felt-only box ticks it, which both filters the
                                  ' rows and is expected to be stored in Settings.FeltOnlyTicked.
                                  Click(fDates.chkFeltOnly)
                                  fDates.cmdOK.PerformClick()
                              End Sub)
                       fMain.tsbtnLoadFromDB.PerformClick()

                       Assert.Equal({"2026p000001", "2026p000003"}, fMain.dgvEvents.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
                       Assert.True(Settings.FeltOnlyTicked)
                   End Sub)
    End Sub

    <Fact>
    Public Sub LoadFromDatabaseWithoutTheTableShowsTheDatabaseError()
        UiHost.Run(Sub()
                       ' Passing False is expected to give a database without the events table, so
                       ' the load fails with the database's own message.
                       MakeDatabase(False)
                       Dim fMain As FFrrMain = OpenMain()
                       Dim seen As New List(Of String)
                       AnswerMessageBoxes(seen)
                       LoadFromDatabase(fMain)

                       Assert.NotEmpty(seen)
                       ' Every message shown has to carry the database's "no such table" text, and
                       ' the grid stays empty because the failed load adds no rows.
                       Assert.All(seen, Sub(m) Assert.Contains("no such table: tbl_GNTNZDataDORVENOR", m))
                       Assert.Equal(0, fMain.dgvEvents.Rows.Count)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ClickingARowPicksTheEventForGetData()
        UiHost.Run(Sub()
                       ' The UTC time is the evening before the end of New Zealand daylight saving.
                       MakeDatabase(True, {"2026p100001", #4/4/2026 10:00:00 AM#, 1, "25 km north of Seddon {F}"}, {"2026p100002", 2, 0, "Nelson"})
                       Dim fMain As FFrrMain = OpenMain()
                       fMain.optSeaBreezeOutput.Checked = True
                       LoadFromDatabase(fMain, #4/1/2026#)
                       ' The event arguments give column 0 of row 1, and the assertion expects
                       ' that row to hold 2026p100001, which the click copies into the reference
                       ' box.
                       Click(fMain.dgvEvents, "OnCellClick", New DataGridViewCellEventArgs(0, 1))
                       Assert.Equal("2026p100001", fMain.txtGeoNetRef.Text)

                       fMain.cmdGet.PerformClick()
                       ' The UTC time 10:00 plus New Zealand's thirteen-hour daylight offset gives
                       ' 23:00 local; because the test runs in the America/New_York zone, this
                       ' shows the local time comes from New Zealand rules and not from the
                       ' machine's zone.
                       Assert.Contains("Universal Time: 2026/04/04 10:00:00" & vbCrLf & "Local time (NZDT): 2026/04/04 23:00:00" & vbCrLf, fMain.txtResults.Text)
                       ' The stored place name ends in " {F}", but the expected location line has
                       ' it without that suffix.
                       Assert.Contains("Location: 25 km north of Seddon - [GL", fMain.txtResults.Text)
                   End Sub, zone:="America/New_York")
    End Sub

    <Fact>
    Public Sub GetDataDownloadsTheEventAndListsItsPlaces()
        UiHost.Run(Sub()
                       Dim fMain As FFrrMain = OpenMain()
                       GetData(fMain, "2026p100001")

                       ' Each place is followed by its report count in brackets, and the place
                       ' with 12 reports comes before the one with 1.
                       Assert.Equal("Wellington [12]" & vbCrLf & "Palmerston North [1]" & vbCrLf, fMain.txtResults.Text)
                       Assert.True(File.Exists(ImportedFile("2026p100001")))
                   End Sub)
    End Sub

    <Fact>
    Public Sub APlaceAddedAfterADeleteGetsAKeyOfItsOwn()
        ' SBPlaces is used without the form, so this case needs no UiHost.
        Dim places As New SBPlaces
        places.Add()
        Dim second As String = places.Add()
        ' Three adds and one delete leave a count of 2 only if "P00001" was one of the keys handed
        ' out; the new key must still differ from the second one, so a freed number is not handed
        ' out again.
        places.Delete("P00001")
        Assert.NotEqual(second, places.Add())
        Assert.Equal(2L, places.Count)
    End Sub

    <Fact>
    Public Sub GetDataForAnUnknownEventLeavesTheResults()
        UiHost.Run(Sub()
                       Dim fMain As FFrrMain = OpenMain()
                       fMain.txtResults.Text = "Earlier results"
                       ' An event the service does not know must leave the earlier text as it was
                       ' and save no file.
                       GetData(fMain, "2026p999999")

                       Assert.Equal("Earlier results", fMain.txtResults.Text)
                       Assert.False(File.Exists(ImportedFile("2026p999999")))
                   End Sub)
    End Sub

    <Fact>
    Public Sub SelectedDBRowsBuildsOneOutputOfTheHeadingAndEachEvent()
        UiHost.Run(Sub()
                       MakeDatabase(True, {"2026p100001", #4/4/2026 10:00:00 AM#, 1, "Seddon"}, {"2026p100002", 2, 1, "Nelson"})
                       Settings.DBMulti = True
                       Dim fMain As FFrrMain = OpenMain()
                       LoadFromDatabase(fMain, #4/1/2026#)
                       fMain.dgvEvents.SelectAll()
                       fMain.cmdDBRows.PerformClick()

                       Dim separator As String = "<p>" & New String("_"c, 50) & "</p>" & vbCrLf
                       ' Three parts mean a separator follows every event, including the last: the
                       ' heading and first event, the second event, and an empty part after the
                       ' final separator.
                       Dim parts() As String = fMain.txtResults.Text.Split({separator}, StringSplitOptions.None)
                       Assert.Equal(3, parts.Length)
                       ' Only the common prefix of the two references is checked, so either
                       ' selected event may come first.
                       Assert.StartsWith("Felt Reports" & vbCrLf & "Report ID: 2026p10000", parts(0))
                       Assert.Contains("Report ID: 2026p100001" & vbCrLf & "Wellington [12]", fMain.txtResults.Text)
                       Assert.Contains("Report ID: 2026p100002" & vbCrLf & "Nelson [13]", fMain.txtResults.Text)
                       Assert.Equal("", parts(2))

                       ' SeaBreeze output gives each event's New Zealand time; an empty separator
                       ' character gives "_".
                       fMain.optSeaBreezeOutput.Checked = True
                       ' An empty separator character still yields the fifty-underscore rule, so
                       ' the split again gives three parts.
                       fMain.txtChar.Text = ""
                       fMain.dgvEvents.SelectAll()
                       fMain.cmdDBRows.PerformClick()
                       Assert.Contains("Universal Time: 2026/04/04 10:00:00" & vbCrLf & "Local time (NZDT): 2026/04/04 23:00:00" & vbCrLf, fMain.txtResults.Text)
                       Assert.Equal(3, fMain.txtResults.Text.Split({separator}, StringSplitOptions.None).Length)
                   End Sub, zone:="America/New_York")
    End Sub

    <Fact>
    Public Sub EditMMCodeLevelsChangesTheSeaBreezeCategoriesAndCancelKeepsThem()
        UiHost.Run(Sub()
                       Settings.outputStyleValue = 1
                       Settings.SBCategories = True
                       Dim fMain As FFrrMain = OpenMain()
                       Answer(Function(f) TypeOf f Is FMMCodesEdit,
                              Sub(f)
                                  Dim fCodes As FMMCodesEdit = CType(f, FMMCodesEdit)
                                  ' Row 3 holds level IV, whose installed code is "Moderate".
                                  Assert.Equal("Moderate", fCodes.dgvCodes.Rows(3).Cells(1).Value)
                                  fCodes.dgvCodes.Rows(3).Cells(1).Value = "Noticeable"
                                  fCodes.dgvCodes.Rows(3).Cells(2).Value = "http://icons.example/mm4.png"
                                  fCodes.cmdOK.PerformClick()
                              End Sub)
                       fMain.tsbtnEditMMCodes.PerformClick()
                       ' Reload shows that OK saved the edited code, not only that it changed the
                       ' settings in memory.
                       Settings.Reload()
                       Assert.Equal("Noticeable", Settings.MM04Code)

                       GetData(fMain, "2026p100001")
                       ' The level IV entry now starts with the edited icon address in an img tag
                       ' and uses the edited code, while level III below keeps its installed "III
                       ' Slight".
                       Assert.Contains("<img src=""http://icons.example/mm4.png"" width=""34"" height=""17"" class=""alignleft"" /><strong>Noticeable [12]:</strong> Wellington [12]", fMain.txtResults.Text)
                       Assert.Contains("<strong>III Slight [1]:</strong> Palmerston North", fMain.txtResults.Text)

                       Answer(Function(f) TypeOf f Is FMMCodesEdit,
                              Sub(f)
                                  Dim fCodes As FMMCodesEdit = CType(f, FMMCodesEdit)
                                  fCodes.dgvCodes.Rows(2).Cells(1).Value = "Faint"
                                  fCodes.cmdCancel.PerformClick()
                              End Sub)
                       fMain.tsbtnEditMMCodes.PerformClick()
                       ' Read without a Reload, this shows Cancel left the settings in memory
                       ' unchanged as well as on disk.
                       Assert.Equal("Slight", Settings.MM03Code)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MMLevelTokenButtonStoresTheAnswerLowerCased()
        UiHost.Run(Sub()
                       Dim fMain As FFrrMain = OpenMain()
                       ' The answer is registered before the button is clicked, because the input
                       ' box opens during the click.
                       AnswerInputBox("MM Level token", "Intensity")
                       fMain.TabControl1.SelectedTab = fMain.tabElementSel
                       fMain.cmdMMTokenValue.PerformClick()

                       ' The typed answer is stored lower-cased, while the button's tooltip shows
                       ' it as typed.
                       Assert.Equal("intensity", Settings.mmiLevelToken)
                       Assert.Equal("Intensity", fMain.ToolTip1.GetToolTip(fMain.cmdMMTokenValue))
                   End Sub)
    End Sub

    <Fact>
    Public Sub GetFileInSeaBreezeOutputWritesThePlaceholderLocalTime()
        UiHost.Run(Sub()
                       Settings.outputStyleValue = 1
                       Dim fMain As FFrrMain = OpenMain()
                       ' The file comes from the test data folder rather than the download, so it
                       ' goes through the local file path.
                       AnswerFileDialog(Path.Combine(TestFolder, "Data", "2026p100001.geojson"))
                       fMain.cmdGetFile.PerformClick()

                       ' With the event read from a file, the time lines are written with empty
                       ' values and the zone abbreviation stays "NZ??".
                       Assert.StartsWith("Public ID: 2026p100001" & vbCrLf &
                                         "Universal Time: " & vbCrLf &
                                         "Local time (NZ??): " & vbCrLf &
                                         "Latitude, Longitude: 41.50&deg;S, 174.20&deg;E" & vbCrLf &
                                         "Location:  - [GL", fMain.txtResults.Text)
                       ' The counts per level are written as the code and count on one line,
                       ' followed by the overall total of 13.
                       Assert.Contains("Depth: 25.5 Km" & vbCrLf & "Magnitude: 4.7" & vbCrLf & "Felt Reports; " & vbCrLf &
                                       "Moderate 12" & vbCrLf & "Slight 1" & vbCrLf & "Total 13" & vbCrLf, fMain.txtResults.Text)
                   End Sub)
    End Sub

End Class
