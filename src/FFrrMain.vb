' Partial half of a Windows Forms main form, carrying its control fields, the helper objects and
' state flags it creates, and its disposal. Field initializers build the configuration,
' common-routine and lookup objects before the constructor body runs, and the constructor then
' builds the controls.
Imports DORVENORConfiguration
Imports DORVENORCommonRoutines
Imports CFEGLLookup

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FFrrMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields stay Nothing until InitializeComponent creates the controls; WithEvents lets
    ''' Handles clauses attach to whatever control each field holds.
    ''' </summary>
    Friend WithEvents chkHeadHTML As System.Windows.Forms.CheckBox
    Friend WithEvents optH1Head As System.Windows.Forms.RadioButton
    Friend WithEvents txtReportHeading As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents nudHRChars As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtChar As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkBlockParas As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoParaFirst As System.Windows.Forms.CheckBox
    Friend WithEvents cmdRetrieveStore As System.Windows.Forms.Button
    Friend WithEvents tsbtnAbout As System.Windows.Forms.ToolStripButton

    Private config As New DORVENORConfiguration.DORVENORConfig
    Private cCommon As New QVSCR.CommonRoutines(DORVENORConfiguration.EnumSets.DORVENOROperationalMode.OperationalMode)
    Private m_bUserCols As Boolean = False 'ret from change user cols - need to reset to default value on restart
    Private m_bResetting As Boolean = False
    ''' <summary>
    ''' These format and text fields start empty rather than Nothing, so string operations on them
    ''' need no null check.
    ''' </summary>
    Private m_strUserCoordinatesFormat As String = ""
    Private m_strUserDepthFormat As String = ""
    Private m_strUserMagFormat As String = ""
    Private m_strUserTimeFormat As String = ""
    Private m_strDateTimeAsString As String = ""
    Private m_strNZDateTimeAsString As String = ""
    Private m_strLocation As String = ""
    Private AppTitle As String = "New Zealand Felt Reports Reader"
    ''' <summary>
    ''' Starts as Nothing, so any use must first check that it has been assigned.
    ''' </summary>
    Private cSB As SBPlaces = Nothing
    Private cFEGL As New CFEGLLookup.CFEGLLookup

    Private listStored As New List(Of String)
    Private m_bLoading As Boolean = False
    Private m_bMagMwExists As Boolean = False
    Private m_bMagMwChecked As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because until then those
    ''' fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose call, and components may
            ' be Nothing if no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose even when releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
