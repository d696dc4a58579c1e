''' <summary>
''' Shows and edits two values under the Comm\ConnMgr\Planner\Settings registry key: whether GPRS
''' stays connected, and a cache time in seconds. On load the form first sets its texts by language,
''' then GPRSGET fills the radio buttons and TextBox1. The first menu item saves the values through
''' gprsSET. The second saves them and then offers a soft reset, which the label says is needed
''' before new values take effect.
''' </summary>
Public Class GPRS

    '''<summary>
    ''' Konstruktor. Nimmt alle Initialisierungsaufrufe für die Windows-Form-Designer-Unterstützung vor.
    '''</summary>
    Public Sub New()
        MyBase.New()

        'Der Aufruf von InitializeComponent ist für den Windows-Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub GPRS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call initSprache()
        Call GPRSGET()

    End Sub

    ''' <summary>
    ''' Sprache 0 keeps the texts set by the designer; any other value replaces them with the
    ''' English texts below.
    ''' </summary>
    Public Sub initSprache()

        Call readSprache()

        If Sprache = 0 Then Exit Sub
        Me.RadioButton1.Text = "GPRS don't disconnect"
        Me.RadioButton2.Text = "GPRS disconnect automatically"
        Me.Label1.Text = "Time in sec.:"
        Me.Label2.Text = "You have to perform a softreset to change the values."
        Me.MenuItem1.Text = "Apply"

    End Sub

    Public Sub GPRSGET()

        ' A failing line, such as a read from a key that could not be opened, is skipped and the
        ' next line runs, so the form still loads.
        On Error Resume Next

        Dim rc As InTheHand.Win32.RegistryKey
        Dim SusRes As Object

        rc = InTheHand.Win32.Registry.LocalMachine.OpenSubKey("Comm\ConnMgr\Planner\Settings", False)

        SusRes = rc.GetValue("SuspendResume")
        TextBox1.Text = rc.GetValue("CacheTime")

        rc.Close()

        ' The marker string "~GPRS!" selects RadioButton1; any other stored value, including an
        ' empty one, selects RadioButton2.
        If SusRes = "~GPRS!" Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If


    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        Call gprsSET()

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        ' The values are saved before the reset prompt, so they are in the registry whether or not
        ' the user agrees to reset.
        Call gprsSET()
        Call SoftReset()

    End Sub
    Public Sub gprsSET()

        On Error Resume Next

        Dim rc As InTheHand.Win32.RegistryKey
        Dim SusRes As String

        rc = InTheHand.Win32.Registry.LocalMachine.OpenSubKey("Comm\ConnMgr\Planner\Settings", True)

        If RadioButton1.Checked Then
            SusRes = "~GPRS!"
        Else
            SusRes = ""
        End If

        rc.SetValue("SuspendResume", SusRes)
        ' The text is stored as a DWord; if this write fails, Close still runs and SuspendResume
        ' keeps its new value.
        rc.SetValue("CacheTime", TextBox1.Text, InTheHand.Win32.RegistryValueKind.DWord)
        rc.Close()

    End Sub

    Public Declare Function KernelIoControl Lib "Coredll" ( _
    ByVal dwIoControlCode As Integer, _
    ByVal lpInBuf As String, _
    ByVal nInBufSize As Integer, _
    ByVal lpOutBuf As String, _
    ByVal lnOutBufferSize As Integer, _
    ByVal lpBytesReturned As Integer) As Boolean

    Public Sub SoftReset()

        Dim Frage As String

        ' A Sprache value other than 0 or 1 leaves Frage empty.
        If Sprache = 0 Then Frage = "Wollen Sie jetzt ein Softreset durchführen?"
        If Sprache = 1 Then Frage = "Would you like to perform a softreset now?"

        Dim msgbutton = MsgBox(Frage, vbYesNo + vbQuestion, "Softreset...")


        If msgbutton = vbNo Then Exit Sub

        ' This line is reached only when the user answers Yes.
        KernelIoControl(&H101003C, "", 0, "", 0&, 0&)


    End Sub


End Class
