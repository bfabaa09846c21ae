''' <summary>
''' The rules that shape the output, the store and the dialogs that the jobs rest on.
''' </summary>
<Collection("UI")>
Public Class OutputTests

    <Fact>
    Public Sub NormalOutputWritesTheChosenElements()
        UiHost.Run(Sub()
                       With Settings
                           .OATotalFlag = True
                           .RepCountsFlag = True
                           .LevelFlagMM = True
                           .MinLevelFlagMM = True
                           .CIBracketsFlag = False
                           .SuppressPlaceTokenFlag = False
                       End With
                       Dim fMain As FFrrMain = OpenMain()
                       ' The expected text has the overall total, one count line per level, then
                       ' one block per place, with a rule of 42 underscores and a blank line
                       ' between the place blocks.
                       Assert.Equal("Total Count: 13" & vbCrLf & "mm4ReportsCount: 12" & vbCrLf & "mm3ReportsCount: 1" & vbCrLf &
                                    "MMI level: 4 (min level: 3)" & vbCrLf & "Count: 12" & vbCrLf & "Place: Wellington" & vbCrLf &
                                    New String("_"c, 42) & vbCrLf & vbCrLf &
                                    "MMI level: 3 (min level: 3)" & vbCrLf & "Count: 1" & vbCrLf & "Place: Palmerston North" & vbCrLf,
                                    GetData(fMain, "2026p100001"))

                       ' The minimum level alone writes no level line, but still separates the places.
                       fMain.chkMMILevel.Checked = False
                       fMain.chkCountFelt.Checked = False
                       fMain.chkOverallTotal.Checked = False
                       fMain.chkReportsCounts.Checked = False
                       ' The place line still carries its "Place:" token because
                       ' SuppressPlaceTokenFlag stays False.
                       Assert.Equal("Place: Wellington" & vbCrLf & New String("_"c, 42) & vbCrLf & vbCrLf & "Place: Palmerston North" & vbCrLf, GetData(fMain, "2026p100001"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub SeaBreezeCategoriesWrapOnlyTheFirstParagraphAndNeedATotal()
        UiHost.Run(Sub()
                       Settings.outputStyleValue = 1
                       Settings.SBCategories = True
                       Dim fMain As FFrrMain = OpenMain()
                       ' Only the first category is wrapped in a paragraph; the second is written
                       ' bare, followed by a blank line and the total.
                       Assert.EndsWith("Reported Felt as " & vbCrLf &
                                       "<p><strong>IV Moderate [12]:</strong> Wellington [12] " & vbCrLf & "</p>" &
                                       "<strong>III Slight [1]:</strong> Palmerston North " & vbCrLf & vbCrLf &
                                       "Total 13" & vbCrLf, GetData(fMain, "2026p100001"))

                       ' Without an overall total, nothing at all is written.
                       Dim noTotal As String = Path.Combine(DataFolder, "2026p100003.geojson")
                       File.WriteAllText(noTotal, File.ReadAllText(Path.Combine(TestFolder, "Data", "2026p100001.geojson")).Replace("""total"": 13", """total"": 0"))
                       AnswerFileDialog(noTotal)
                       fMain.cmdGetFile.PerformClick()
                       ' The whole result is empty when the total in the file is 0.
                       Assert.Equal("", fMain.txtResults.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub IDAndHeadingFormattingFollowTheOutputFormatOptions()
        UiHost.Run(Sub()
                       With Settings
                           .outputStyleValue = 1
                           .HTMLID = True
                           .HTMLIDOption = 1
                           .IDBold = True
                           .DBMulti = True
                           .HTMLHeading = True
                           .HTMLHeadOption = 0
                           .HeadItalic = True
                       End With
                       Dim fMain As FFrrMain = OpenMain()
                       ' HTML option 1 is expected to give an h2 heading, and IDBold wraps the
                       ' text in strong inside it.
                       Assert.StartsWith("<h2><strong>Public ID: 2026p100001</strong></h2>" & vbCrLf, GetData(fMain, "2026p100001"))

                       ' HTML wins over sized; sized alone writes a span with only the non-default style.
                       fMain.chkIDSized.Checked = True
                       Assert.StartsWith("<h2>", GetData(fMain, "2026p100001"))
                       fMain.chkIDHTML.Checked = False
                       fMain.chkIDStrong.Checked = False
                       fMain.nudIDPercent.Value = 120
                       ' At 120 percent with HTML and bold both off, the span carries only the
                       ' font-size style.
                       Assert.StartsWith("<span style=""font-size:120%;"">Public ID: 2026p100001</span>" & vbCrLf, GetData(fMain, "2026p100001"))

                       MakeDatabase(True, {"2026p100001", 1, 1, "Seddon"})
                       LoadFromDatabase(fMain)
                       fMain.dgvEvents.SelectAll()
                       fMain.cmdDBRows.PerformClick()
                       ' Heading option 0 gives h1 with the italic em inside, and the ID line that
                       ' follows starts with the sized span set above.
                       Assert.StartsWith("<h1><em>Felt Reports</em></h1>" & vbCrLf & "<span", fMain.txtResults.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HeadingColourButtonColoursTheSizedHeading()
        UiHost.Run(Sub()
                       Settings.DBMulti = True
                       Settings.HeadSized = True
                       Dim fMain As FFrrMain = OpenMain()
                       fMain.TabControl1.SelectedTab = fMain.tabOutFormat
                       Answer(Function(f) f.Text = "Color",
                              Sub(f)
                                  ' The colour dialog is found by its title; the sixth control of
                                  ' its only child that itself holds controls is clicked as a
                                  ' swatch, and the assertions need only a colour that is not
                                  ' black.
                                  Dim swatch As Control = f.Controls.Cast(Of Control).Single(Function(c) c.Controls.Count > 0).Controls(5)
                                  Click(swatch)
                                  f.Controls.OfType(Of Button).Single(Function(b) b.Text = "OK").PerformClick()
                              End Sub)
                       fMain.cmdHeadingFontColour.PerformClick()
                       Dim chosen As Drawing.Color = fMain.lblHeadTextColour.ForeColor
                       Assert.NotEqual(Drawing.Color.Black.ToArgb, chosen.ToArgb)
                       Assert.Equal("Felt Reports", fMain.lblHeadTextColour.Text)

                       MakeDatabase(True, {"2026p100001", 1, 1, "Seddon"})
                       LoadFromDatabase(fMain)
                       fMain.dgvEvents.SelectAll()
                       fMain.TabControl1.SelectedTab = fMain.tabSEE
                       fMain.cmdDBRows.PerformClick()
                       ' The heading is expected as a span coloured with the HTML form of the
                       ' chosen colour.
                       Assert.StartsWith("<span style=""color:" & Drawing.ColorTranslator.ToHtml(chosen) & ";"">Felt Reports</span>" & vbCrLf, fMain.txtResults.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub StoreAndRetrieveJoinsTheResultsWithTheChosenSeparator()
        UiHost.Run(Sub()
                       Settings.EventSepStyle = 1
                       Settings.EventSepNumLines = 1
                       Dim fMain As FFrrMain = OpenMain()
                       ' GetData returns the text it shows, so each result is kept to compare with
                       ' the joined output.
                       Dim first As String = GetData(fMain, "2026p100001")
                       fMain.cmdAddToStore.PerformClick()
                       Dim second As String = GetData(fMain, "2026p100002")
                       fMain.cmdAddToStore.PerformClick()
                       Assert.Equal("2", fMain.lblStoredResults.Text)

                       fMain.cmdRetrieveStore.PerformClick()
                       ' Separator style 1 with one line is expected to put two line breaks after
                       ' each stored result, including the last, and retrieving empties the store.
                       Assert.Equal(first & vbCrLf & vbCrLf & second & vbCrLf & vbCrLf, fMain.txtResults.Text)
                       Assert.Equal("0", fMain.lblStoredResults.Text)

                       ' With the rule separator, an empty character box gives "_".
                       GetData(fMain, "2026p100001")
                       fMain.cmdAddToStore.PerformClick()
                       fMain.optEventSepHR.Checked = True
                       fMain.txtChar.Text = ""
                       fMain.cmdRetrieveStore.PerformClick()
                       ' With the rule separator, the one stored result is followed by the
                       ' fifty-underscore paragraph with no line break after it.
                       Assert.Equal(first & "<p>" & New String("_"c, 50) & "</p>", fMain.txtResults.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MultiSelectOnAsksToKeepTheStoredItems()
        UiHost.Run(Sub()
                       Dim fMain As FFrrMain = OpenMain()
                       GetData(fMain, "2026p100001")
                       fMain.cmdAddToStore.PerformClick()
                       Dim seen As New List(Of String)
                       AnswerMessageBoxes(seen)
                       ' Turning multi on while the store holds an item raises one message box,
                       ' which the registered handler answers.
                       fMain.tsbtnMulti.PerformClick()

                       Assert.StartsWith("You have items in the store.", seen.Single)
                       ' The answer given keeps the stored item, so the count stays 1 while multi
                       ' mode is on.
                       Assert.Equal("on", fMain.tsbtnMulti.Tag)
                       Assert.True(fMain.cmdDBRows.Visible)
                       Assert.Equal("1", fMain.lblStoredResults.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SelectedDBRowsWithoutLoadedRowsWarns()
        UiHost.Run(Sub()
                       Settings.DBMulti = True
                       Dim fMain As FFrrMain = OpenMain()
                       Dim seen As New List(Of String)
                       AnswerMessageBoxes(seen)
                       ' Pressing the database-rows button before any rows are loaded is expected
                       ' to give exactly this one warning and nothing more.
                       fMain.cmdDBRows.PerformClick()

                       Assert.Equal({"You have not initialised the database rows!"}, seen)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CustomDatesLoadTheEventsOfThoseDays()
        UiHost.Run(Sub()
                       MakeDatabase(True, {"2026p000001", 1, 1, "Wellington"}, {"2026p000002", 12, 0, "Nelson"}, {"2026p000003", 30, 1, "Napier"})
                       Dim fMain As FFrrMain = OpenMain()
                       Answer(Function(f) TypeOf f Is FDBDates,
                              Sub(f)
                                  Dim fDates As FDBDates = CType(f, FDBDates)
                                  fDates.optCustom.Checked = True
                                  ' The range runs from 20 days ago to 5 days ago, so of the
                                  ' values 1, 12 and 30 only the event at 12 falls inside; the
                                  ' test expects it even though its third value is 0.
                                  fDates.dtpDateFrom.Value = Today.AddDays(-20)
                                  fDates.dtpDateTo.Value = Today.AddDays(-5)
                                  fDates.cmdOK.PerformClick()
                              End Sub)
                       fMain.tsbtnLoadFromDB.PerformClick()

                       Assert.Equal({"2026p000002"}, fMain.dgvEvents.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ResetRestoresTheInstalledSettingsAndCloses()
        UiHost.Run(Sub()
                       Settings.ReportHeading = "Weekly felt reports"
                       Dim fMain As FFrrMain = OpenMain()
                       fMain.TabControl1.SelectedTab = fMain.tabElementSel
                       Dim seen As New List(Of String)
                       AnswerMessageBoxes(seen)
                       ' The confirmation is answered by the registered handler, after which the
                       ' form is expected to be hidden.
                       fMain.cmdReset.PerformClick()

                       Assert.False(fMain.Visible)
                       Settings.Reload()
                       ' Reload shows that reset saved the installed heading in place of the one
                       ' set above.
                       Assert.Equal("Felt Reports", Settings.ReportHeading)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        UiHost.Run(Sub()
                       Dim fMain As FFrrMain = OpenMain()
                       Dim seen As New List(Of String)
                       AnswerMessageBoxes(seen)
                       fMain.tsbtnAbout.PerformClick()

                       ' The message starts with the program name, a blank line, then a three-part
                       ' version and a build number.
                       Assert.Matches("^New Zealand Felt Reports Reader\r\n\r\nVersion \d+\.\d+\.\d+\. Build \d+", seen.Single)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HelpHandsTheDocsAddressToTheBrowser()
        UiHost.Run(Sub()
                       ' An xdg-open first on PATH writes down what it was handed.
                       Dim bin As String = Path.Combine(DataFolder, "bin")
                       Dim opened As String = Path.Combine(DataFolder, "opened.txt")
                       Directory.CreateDirectory(bin)
                       ' The script writes all of its arguments to opened.txt, and echo adds the
                       ' line feed that the final assertion expects.
                       File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" > """ & opened & """" & vbLf)
                       Process.Start("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """").WaitForExit()
                       Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
                       ' Putting the folder first on PATH makes this script the xdg-open that is
                       ' found.
                       Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
                       Try
                           OpenMain().tsbtnHelp.PerformClick()
                           ' The browser is started without waiting, so the file is polled up to
                           ' 50 times at 100 ms, about five seconds in all.
                           For tries As Integer = 1 To 50
                               If File.Exists(opened) AndAlso File.ReadAllText(opened) <> "" Then Exit For
                               Thread.Sleep(100)
                           Next
                       Finally
                           ' PATH is restored in Finally so later tests find the real xdg-open
                           ' even when the click throws.
                           Environment.SetEnvironmentVariable("PATH", oldPath)
                       End Try

                       Assert.Equal("http://docs.example/nz-felt-reports-reader/" & vbLf, File.ReadAllText(opened))
                   End Sub)
    End Sub

End Class
