<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test class joins this collection, so the stand-in server stops after the last test.
''' </summary>
<CollectionDefinition("UI")>
Public Class UiCollection
    Implements ICollectionFixture(Of UiMachine)
End Class

Public Class UiMachine
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        UiHost.Stop()
    End Sub
End Class

''' <summary>
''' Runs each test on one UI thread with a message loop, answers modal dialogs from a timer as a
''' user would, and keeps settings and data in a temporary HOME.
''' </summary>
Friend Module UiHost
    Friend ReadOnly TestFolder As String = AppDomain.CurrentDomain.BaseDirectory
    Friend DataFolder As String
    Private m_Invoker As Control
    Private m_DialogFailure As Exception
    Private m_Timers As New List(Of Windows.Forms.Timer)
    Private m_Server As Process
    Private m_Home As String
    Private ReadOnly m_MachineZone As String = Environment.GetEnvironmentVariable("TZ")

    Friend ReadOnly Property Settings As Global.MelraRen.My.MySettings
        Get
            Return Global.MelraRen.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' Sets up the machine once, resets the settings and runs the body on the UI thread, with the
    ''' machine in the given zone, such as America/New_York, when one is named.
    ''' </summary>
    Friend Sub Run(ByVal body As Action, ByVal Optional zone As String = Nothing)
        If m_Invoker Is Nothing Then Start()
        Dim failure As Exception = Nothing
        m_DialogFailure = Nothing
        m_Invoker.Invoke(Sub()
                             Try
                                 Settings.Reset()
                                 SetZone(zone)
                                 body()
                             Catch ex As Exception
                                 failure = ex
                             End Try
                             SetZone(Nothing)
                             For Each t As Windows.Forms.Timer In m_Timers
                                 t.Dispose()
                             Next
                             m_Timers.Clear()
                             For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                                 f.Dispose()
                             Next
                         End Sub)
        If failure Is Nothing Then failure = m_DialogFailure
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' A zone file's full path in TZ sets the zone, as on a machine in that zone; Nothing gives the
    ''' machine's own zone back.
    ''' </summary>
    Private Sub SetZone(ByVal zone As String)
        Environment.SetEnvironmentVariable("TZ", If(zone Is Nothing, m_MachineZone, "/usr/share/zoneinfo/" & zone))
        TimeZoneInfo.ClearCachedData()
    End Sub

    Private Sub Start()
        m_Home = Path.Combine(Path.GetTempPath(), "MelraRen.Tests." & Guid.NewGuid.ToString("N"))
        DataFolder = Path.Combine(m_Home, "data")
        Directory.CreateDirectory(Path.Combine(DataFolder, "DORVENOR Data Folder"))
        ' Mono reads HOME once at start, so the settings folders under it are named as well.
        Environment.SetEnvironmentVariable("HOME", m_Home)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(m_Home, ".local", "share"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(m_Home, ".config"))
        Environment.SetEnvironmentVariable("DORVENOR_DATA", DataFolder)

        ' The GeoNet stand-in serves the files in Data, and the web client reaches it as a proxy.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        m_Server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(TestFolder, "GeoNetFelt.exe") & """ " & port & " """ & Path.Combine(TestFolder, "Data") & """") With {.UseShellExecute = False})
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port & "/")
        For tries As Integer = 1 To 100
            Try
                Using probe As New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Thread.Sleep(100)
            End Try
        Next

        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                                 m_Invoker = New Control
                                 m_Invoker.CreateControl()
                                 Dim handle As IntPtr = m_Invoker.Handle
                                 ready.Set()
                                 Application.Run()
                             End Sub)
        ui.IsBackground = True
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ready.WaitOne()
    End Sub

    Friend Sub [Stop]()
        If m_Server Is Nothing Then Return
        m_Server.Kill()
        Directory.Delete(m_Home, True)
    End Sub

    ''' <summary>
    ''' Makes DORVENOR.db from src/DORVENOR.sql, then runs the given SQL against it.
    ''' </summary>
    Friend Sub MakeDatabase(ByVal withSchema As Boolean, ByVal ParamArray rows()() As Object)
        Dim dbFile As String = Path.Combine(DataFolder, "DORVENOR Data Folder", "DORVENOR.db")
        If File.Exists(dbFile) Then File.Delete(dbFile)
        Using cn As New SqliteConnection("Data Source=" & dbFile)
            cn.Open()
            If withSchema Then
                Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(TestFolder, "DORVENOR.sql")), cn)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            ' Each row is QuakeID, days before now or a UTC time, FeltFlag and Location.
            For Each row() As Object In rows
                Using cmd As New SqliteCommand("INSERT INTO tbl_GNTNZDataDORVENOR (QuakeID, NetworkSource, FileSource, Version, DateTimeAsString, Latitude, Longitude, Magnitude, MagType, Energy, NumReportingStations, Depth, Location, FeltFlag, Status, Revised) VALUES (@id, 'NZ', 'GeoNet', 1, @time, -41.5, 174.2, 4.7, 'ML', 0, 20, 25.5, @place, @felt, 'reviewed', '')", cn)
                    cmd.Parameters.AddWithValue("@id", row(0))
                    cmd.Parameters.AddWithValue("@time", If(TypeOf row(1) Is Date, CDate(row(1)), Date.UtcNow.AddDays(-CDbl(row(1)))).ToString("yyyy-MM-ddTHH:mm:ss.fffZ"))
                    cmd.Parameters.AddWithValue("@felt", row(2))
                    cmd.Parameters.AddWithValue("@place", row(3))
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Answers each shown form that pick chooses, once it is up, as a user would; with once, only
    ''' the first. The timers stop when the test ends.
    ''' </summary>
    Friend Sub Answer(ByVal pick As Func(Of Form, Boolean), ByVal reply As Action(Of Form), ByVal Optional once As Boolean = True)
        Dim waiting As New Windows.Forms.Timer With {.Interval = 100}
        Dim answered As New HashSet(Of Form)
        m_Timers.Add(waiting)
        AddHandler waiting.Tick, Sub()
                                     Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.Visible AndAlso Not answered.Contains(o) AndAlso pick(o))
                                     If f Is Nothing Then Return
                                     answered.Add(f)
                                     If once Then waiting.Stop()
                                     Try
                                         reply(f)
                                     Catch ex As Exception
                                         m_DialogFailure = ex
                                         f.Close()
                                     End Try
                                 End Sub
        waiting.Start()
    End Sub

    ''' <summary>
    ''' Answers every message box with its first button and hands its text to seen.
    ''' </summary>
    Friend Sub AnswerMessageBoxes(ByVal seen As List(Of String))
        Answer(Function(f) f.GetType.Name = "MessageBoxForm",
               Sub(f)
                   seen.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                   CType(f.GetType.GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button()).First(Function(b) b IsNot Nothing).PerformClick()
               End Sub, once:=False)
    End Sub

    ''' <summary>
    ''' Types the answer into the next InputBox and presses OK.
    ''' </summary>
    Friend Sub AnswerInputBox(ByVal title As String, ByVal typed As String)
        Answer(Function(f) f.Text = title,
               Sub(f)
                   f.Controls.OfType(Of TextBox).Single.Text = typed
                   CType(f.AcceptButton, Button).PerformClick()
               End Sub)
    End Sub

    ''' <summary>
    ''' A click on a control that has no PerformClick, such as a check box or a grid cell.
    ''' </summary>
    Friend Sub Click(ByVal target As Object, ByVal Optional method As String = "OnClick", ByVal Optional args As EventArgs = Nothing)
        target.GetType.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {If(args, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Answers FDBDates with its defaults, Last 7 days and every event, or with custom dates from
    ''' the given day to today, and loads the grid.
    ''' </summary>
    Friend Sub LoadFromDatabase(ByVal fMain As MelraRen.FFrrMain, ByVal Optional fromDay As Date? = Nothing)
        Answer(Function(f) TypeOf f Is MelraRen.FDBDates,
               Sub(f)
                   Dim fDates As MelraRen.FDBDates = CType(f, MelraRen.FDBDates)
                   If fromDay.HasValue Then
                       fDates.optCustom.Checked = True
                       fDates.dtpDateFrom.Value = fromDay.Value
                   End If
                   fDates.cmdOK.PerformClick()
               End Sub)
        fMain.tsbtnLoadFromDB.PerformClick()
    End Sub

    ''' <summary>
    ''' Picks the file in the next file dialog and presses Open.
    ''' </summary>
    Friend Sub AnswerFileDialog(ByVal fileName As String)
        Answer(Function(f) f.Text = "Open",
               Sub(f)
                   f.Controls.OfType(Of ComboBox).Single(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                   f.Controls.OfType(Of Button).Single(Function(b) b.Text = "Open").PerformClick()
               End Sub)
    End Sub

    ''' <summary>
    ''' Types the event reference, presses Get Data and returns the results.
    ''' </summary>
    Friend Function GetData(ByVal fMain As MelraRen.FFrrMain, ByVal reference As String) As String
        fMain.txtGeoNetRef.Text = reference
        fMain.cmdGet.PerformClick()
        Return fMain.txtResults.Text
    End Function

    Friend Function OpenMain() As MelraRen.FFrrMain
        Dim fMain As New MelraRen.FFrrMain
        fMain.Show()
        Return fMain
    End Function
End Module
