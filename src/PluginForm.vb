' A keypad and calculator form re-evaluates the typed expression through cEval on every edit,
' shows the result or parse error, and on Enter writes the result into the field recorded on
' PluginMain (CurrentAS3, CurrentField) through UC. Load restores the saved window position and
' scale from an INI file. Shown copies UC variables into the evaluator's memory and registers
' functions that read values from UC. Closing is two-stage: the first request is cancelled and a
' worker thread waits for PluginMain's loop to stop before closing for real, and that second pass
' saves the position and the memory text.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports System.Reflection

Friend Class PluginForm

    ''' <summary>
    ''' Shared, so every instance reads and writes the same INI data; Load reloads it from MyIniFile
    ''' whenever that file exists.
    ''' </summary>
    Friend Shared MyIni As New IniFile
    Public Property InputText() As String
        Get
            Return tbInput.Text
        End Get
        Set(ByVal value As String)
            tbInput.Text = value
            ' Selecting all after a set means the next key pasted by the keypad replaces the whole
            ' text rather than appending.
            tbInput.SelectAll()
        End Set
    End Property

    Private UC As Plugininterface.Entry
    Private PluginMain As UCCNCplugin
    ''' <summary>
    ''' Gate for FormClosing: false makes a close request start the deferred shutdown, and only
    ''' Closeform sets it true so the second pass saves settings.
    ''' </summary>
    Private MustClose As Boolean = False
    Friend ResizeMultiplier As Double = 1
    Friend UltraLarge As Boolean = False
    ''' <summary>
    ''' Guards the scaling in Load so the form is multiplied at most once even if Load runs again.
    ''' </summary>
    Private Resized As Boolean = False

    'Math
    Private MyMemory() As Double
    Private UCMemory() As Double
    ''' <summary>
    ''' MyMemory is still Nothing when this runs; Shown later calls Reset with the UC variable copy.
    ''' </summary>
    Private MyEval As New cEval(MyMemory)
    Public HasResult As Boolean = False
    Private Result As Double
    Private MyIniFile As String = Application.StartupPath & "\Plugins\UCCNC_OSK.ini"
    Private MyFunctions As Functions
    ''' <summary>
    ''' Cleared before the functions dialog opens; any text in it after the dialog returns is pasted
    ''' into the input.
    ''' </summary>
    Public FnString As String = ""
    ''' <summary>
    ''' Stored input text, not a number; empty means no memory, which disables MC and MR. It is
    ''' persisted under the INI key Memory.
    ''' </summary>
    Private MemoryStr As String = ""

    Public Sub New(ByVal CallerPluginMain As UCCNCplugin)
        UC = CallerPluginMain.UC
        PluginMain = CallerPluginMain

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs in this order: load the INI, restore the position, read UltraLarge, then scale once by
    ''' the room the primary working area leaves.
    ''' </summary>
    Private Sub PluginForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "On-Screen Keyboard / Calculator - v" & _
            Assembly.GetExecutingAssembly().GetName().Version.ToString

        If IO.File.Exists(MyIniFile) Then
            MyIni.Load(MyIniFile, False)
        End If

        ' The current location is the default, so a missing key leaves the form where it is; the
        ' stored form is "x,y".
        Dim myCoords() As String = _
            MyIni.GetKeyValue("OSK", _
                            "MainWindowPos", _
                            Location.X.ToString & "," & Location.Y.ToString).Split(","c)
        Dim myPoint As Point = New Point(Convert.ToInt32(myCoords(0)), Convert.ToInt32(myCoords(1)))
        ' The saved point is applied only if it lies inside the primary screen's working area, so
        ' a position saved on a screen that is gone is ignored.
        If Screen.PrimaryScreen.WorkingArea.Contains(myPoint) Then
            Location = myPoint
        End If

        ' Convert.ToBoolean accepts "true" or "false" in any letter case and throws on other text.
        UltraLarge = Convert.ToBoolean( _
            MyIni.GetKeyValue("OSK", "UltraLarge", "false"))

        If Not Resized Then
            Dim myHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height
            ' Example with a working height of 1040: a 400-pixel form fits twice (800), giving
            ' 1.5, or 2.0 with UltraLarge; a 600-pixel form fits only 1.5 times (900), giving 1.25
            ' or 1.5; an 800-pixel form keeps 1 and is not resized.
            If Me.Height * 2 <= myHeight Then
                ResizeMultiplier = If(UltraLarge, 2.0, 1.5)
            ElseIf Me.Height * 1.5 <= myHeight Then
                ResizeMultiplier = If(UltraLarge, 1.5, 1.25)
            End If
            If ResizeMultiplier > 1 Then ResizeForm(Me, ResizeMultiplier)
            Resized = True
        End If
    End Sub

    Private Sub PluginForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The first close is cancelled and handed to Closeform on another thread, so this handler
        ' never blocks while the plugin loop winds down.
        If Not MustClose Then
            e.Cancel = True
            Dim MyThread As New Thread(AddressOf Closeform)
            ' Copies the UI thread's culture so any number formatting on the new thread matches
            ' the form.
            MyThread.CurrentCulture = Thread.CurrentThread.CurrentCulture
            MyThread.Start()
        Else
            ' The position is written only while the top-left corner is on the primary working
            ' area, mirroring the check in Load.
            If Screen.PrimaryScreen.WorkingArea.Contains(Location) Then
                MyIni.SetKeyValue("OSK", "MainWindowPos", Location.X.ToString & "," & Location.Y.ToString)
            End If
            MyIni.SetKeyValue("OSK", "Memory", MemoryStr)
            MyIni.Save(MyIniFile)
        End If
    End Sub

    ''' <summary>
    ''' Asks PluginMain's loop to stop, polls every 10 ms until LoopWorking is false, then sets
    ''' MustClose so the next FormClosing pass saves and lets the form close.
    ''' </summary>
    Public Sub Closeform()
        PluginMain.LoopStop = True
        While PluginMain.LoopWorking
            Thread.Sleep(10)
        End While
        MustClose = True
        Me.Close()
    End Sub

    Private Sub SaveAndClose()
        ' The field is changed only when the current input evaluated; the sequence is leave the
        ' field, set the value, then validate it. Close then goes through the deferred path.
        If HasResult Then
            UC.Focusoutoffield()
            UC.Setfield(PluginMain.CurrentAS3, Result, PluginMain.CurrentField)
            UC.Validatefield(PluginMain.CurrentAS3, PluginMain.CurrentField)
        End If

        Me.Close()
    End Sub

    Private Sub Memories()
        ' MC and MR need stored text; MS needs a valid evaluation of the current input.
        btnMC.Enabled = Not MemoryStr = ""
        btnMR.Enabled = Not MemoryStr = ""
        btnMS.Enabled = HasResult
    End Sub

    'Math
    Private Sub hiv(ByVal parstr As String)
        ' On success the status shows the result and any evaluator error text, HasResult follows
        ' whether a result exists, and empty parse text forces the result to 0. On failure it
        ' shows the parse text, error position and message, clears HasResult and turns the input
        ' red.
        If MyEval.Evaluate(parstr) Then
            tbStatus.Clear()
            If MyEval.Result IsNot Nothing Then tbStatus.AppendText("Result: " + MyEval.Result.ToString & vbCrLf)
            If MyEval.ErrorText <> "" Then tbStatus.AppendText("Error: '" + MyEval.ErrorText + "'" + vbCrLf)
            HasResult = MyEval.Result IsNot Nothing
            If MyEval.ParseText = "" Then MyEval.Result = 0
            Result = MyEval.Result
            tbInput.BackColor = Color.LightGreen
        Else
            tbStatus.Clear()
            tbStatus.AppendText("Parse: " + MyEval.ParseText + vbCrLf)
            tbStatus.AppendText("  Pos: " + MyEval.ParseError + vbCrLf)
            tbStatus.AppendText(MyEval.ErrorText)
            HasResult = False
            tbInput.BackColor = Color.Red
        End If
    End Sub

    Private Sub hivkif(ByVal parstr As String)
        ' Input containing "=" is not evaluated, so the keypad can only submit expressions; the
        ' message is appended to the existing status text.
        If (InStr(parstr, "=") = 0) Then
            hiv(parstr)
        Else
            tbStatus.AppendText("Only expression allowed" + vbCrLf)
        End If
    End Sub

    Private Sub PluginForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        tbInput.Focus()
        tbInput.SelectAll()

        ' UCMemory gets MaxMemory + 1 slots, indexes 0 to MaxMemory, each filled from UC.Getvar,
        ' and is handed to the evaluator.
        Dim MaxMemory As Integer = UC.GetMaxVar
        ReDim UCMemory(MaxMemory)
        For i = 0 To MaxMemory
            UCMemory(i) = UC.Getvar(i)
        Next
        MyEval.Reset(UCMemory)

        'Matek függvények átvitele
        If MyEval.GetFunctionType("X") = cEval.eFNType.UnDef Then
            MyEval.AddFunction("X", AddressOf UF_X, 0)
            MyEval.AddFunction("Y", AddressOf UF_Y, 0)
            MyEval.AddFunction("Z", AddressOf UF_Z, 0)
            MyEval.AddFunction("A", AddressOf UF_A, 0)
            MyEval.AddFunction("B", AddressOf UF_B, 0)
            MyEval.AddFunction("C", AddressOf UF_C, 0)
            MyEval.AddFunction("MY", AddressOf UF_MY, 0)
            MyEval.AddFunction("MX", AddressOf UF_MX, 0)
            MyEval.AddFunction("MZ", AddressOf UF_MZ, 0)
            MyEval.AddFunction("MA", AddressOf UF_MA, 0)
            MyEval.AddFunction("MB", AddressOf UF_MB, 0)
            MyEval.AddFunction("MC", AddressOf UF_MC, 0)
            MyEval.AddFunction("PX", AddressOf UF_PX, 0)
            MyEval.AddFunction("PY", AddressOf UF_PY, 0)
            MyEval.AddFunction("PZ", AddressOf UF_PZ, 0)
            MyEval.AddFunction("PA", AddressOf UF_PA, 0)
            MyEval.AddFunction("PB", AddressOf UF_PB, 0)
            MyEval.AddFunction("PC", AddressOf UF_PC, 0)
            MyEval.AddFunction("FRO", AddressOf UF_FRO, 0)
            MyEval.AddFunction("SRO", AddressOf UF_SRO, 0)
            MyEval.AddFunction("JRO", AddressOf UF_JRO, 0)
            MyEval.AddFunction("SX", AddressOf UF_SX, 0)
            MyEval.AddFunction("SY", AddressOf UF_SY, 0)
            MyEval.AddFunction("SZ", AddressOf UF_SZ, 0)
            MyEval.AddFunction("SA", AddressOf UF_SA, 0)
            MyEval.AddFunction("SB", AddressOf UF_SB, 0)
            MyEval.AddFunction("SC", AddressOf UF_SC, 0)
            MyEval.AddFunction("RX", AddressOf UF_RX, 0)
            MyEval.AddFunction("RY", AddressOf UF_RY, 0)
            MyEval.AddFunction("RA", AddressOf UF_RA, 0)
            MyEval.AddFunction("FIELD", AddressOf UF_FIELD, 1)
            MyEval.AddFunction("JOGFIELD", AddressOf UF_JOGFIELD, 1)
            MyEval.AddFunction("LED", AddressOf UF_LED, 1)
        End If
        ' Read here after Load has loaded the INI, then used at once to set the memory buttons.
        MemoryStr = MyIni.GetKeyValue("OSK", "Memory", "")

        Memories()
    End Sub

    Private Sub tbInput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbInput.TextChanged
        ' Every keystroke or paste re-evaluates, so HasResult, Result and the button states always
        ' track the current text.
        hivkif(tbInput.Text)
        Memories()
    End Sub

    Friend Function UF_X(ByRef Params() As Double) As Double
        Return UC.GetXpos
    End Function

    Friend Function UF_MX(ByRef Params() As Double) As Double
        Return UC.GetXmachpos
    End Function

    ''' <summary>
    ''' The P functions read consecutive UC variables, 5061 for X through 5066 for C.
    ''' </summary>
    Friend Function UF_PX(ByRef Params() As Double) As Double
        Return UC.Getvar(5061)
    End Function

    Friend Function UF_SX(ByRef Params() As Double) As Double
        Return UC.GetXscale
    End Function

    Friend Function UF_Y(ByRef Params() As Double) As Double
        Return UC.GetYpos
    End Function

    Friend Function UF_MY(ByRef Params() As Double) As Double
        Return UC.GetYmachpos
    End Function

    Friend Function UF_PY(ByRef Params() As Double) As Double
        Return UC.Getvar(5062)
    End Function

    Friend Function UF_SY(ByRef Params() As Double) As Double
        Return UC.GetYscale
    End Function

    Friend Function UF_Z(ByRef Params() As Double) As Double
        Return UC.GetZpos
    End Function

    Friend Function UF_MZ(ByRef Params() As Double) As Double
        Return UC.GetZmachpos
    End Function

    Friend Function UF_PZ(ByRef Params() As Double) As Double
        Return UC.Getvar(5063)
    End Function

    Friend Function UF_SZ(ByRef Params() As Double) As Double
        Return UC.GetZscale
    End Function

    Friend Function UF_A(ByRef Params() As Double) As Double
        Return UC.GetApos
    End Function

    Friend Function UF_MA(ByRef Params() As Double) As Double
        Return UC.GetAmachpos
    End Function

    Friend Function UF_PA(ByRef Params() As Double) As Double
        Return UC.Getvar(5064)
    End Function

    Friend Function UF_SA(ByRef Params() As Double) As Double
        Return UC.GetAscale
    End Function

    Friend Function UF_B(ByRef Params() As Double) As Double
        Return UC.GetBpos
    End Function

    Friend Function UF_MB(ByRef Params() As Double) As Double
        Return UC.GetBmachpos
    End Function

    Friend Function UF_PB(ByRef Params() As Double) As Double
        Return UC.Getvar(5065)
    End Function

    Friend Function UF_SB(ByRef Params() As Double) As Double
        Return UC.GetBscale
    End Function

    Friend Function UF_C(ByRef Params() As Double) As Double
        Return UC.GetCpos
    End Function

    Friend Function UF_MC(ByRef Params() As Double) As Double
        Return UC.GetCmachpos
    End Function

    Friend Function UF_PC(ByRef Params() As Double) As Double
        Return UC.Getvar(5066)
    End Function

    Friend Function UF_SC(ByRef Params() As Double) As Double
        Return UC.GetCscale
    End Function

    Friend Function UF_FRO(ByRef Params() As Double) As Double
        ' The field text has its percent sign removed before integer conversion, so "120%" gives
        ' 120.
        Return Convert.ToInt32(UC.Getfield(True, 232).Replace("%", ""))
    End Function

    Friend Function UF_SRO(ByRef Params() As Double) As Double
        Return Convert.ToInt32(UC.Getfield(True, 233).Replace("%", ""))
    End Function

    Friend Function UF_JRO(ByRef Params() As Double) As Double
        Return UC.Getfieldint(False, 913)
    End Function

    ''' <summary>
    ''' GetRotate fills all three ByRef outputs; RX, RY and RA each call it and keep one of them.
    ''' </summary>
    Friend Function UF_RX(ByRef Params() As Double) As Double
        Dim RX, RY, RA As Double
        UC.GetRotate(RX, RY, RA)
        Return RX
    End Function

    Friend Function UF_RY(ByRef Params() As Double) As Double
        Dim RX, RY, RA As Double
        UC.GetRotate(RX, RY, RA)
        Return RY
    End Function

    Friend Function UF_RA(ByRef Params() As Double) As Double
        Dim RX, RY, RA As Double
        UC.GetRotate(RX, RY, RA)
        Return RA
    End Function

    Friend Function UF_FIELD(ByRef Params() As Double) As Double
        Try
            ' The argument is read from Params(1), and CInt rounds halves to even, so 2.5 becomes
            ' 2. Any exception yields 0 instead of reaching the evaluator.
            Return UC.Getfielddouble(True, CInt(Params(1)))
        Catch exc As Exception
            Return 0
        End Try
    End Function

    Friend Function UF_JOGFIELD(ByRef Params() As Double) As Double
        Try
            Return UC.Getfielddouble(False, CInt(Params(1)))
        Catch exc As Exception
            Return 0
        End Try
    End Function

    Friend Function UF_LED(ByRef Params() As Double) As Double
        Try
            ' The boolean LED state becomes 1.0 or 0.0 so it can take part in arithmetic.
            Return If(UC.GetLED(CInt(Params(1))), 1.0, 0.0)
        Catch exc As Exception
            Return 0
        End Try
    End Function

    Private Sub InsertString(ByVal str As String)
        ' Paste replaces the current selection at the caret and raises TextChanged, so each key
        ' press re-evaluates.
        tbInput.Paste(str)
    End Sub

    Private Sub btnNEnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNEnt.Click
        SaveAndClose()
    End Sub

    Private Sub btnNPt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNPt.Click
        ' Each keypad button pastes one character and then returns focus to the input so the caret
        ' and selection stay usable.
        InsertString(".")
        tbInput.Focus()
    End Sub

    Private Sub btnN0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN0.Click
        InsertString("0")
        tbInput.Focus()
    End Sub

    Private Sub btnN1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN1.Click
        InsertString("1")
        tbInput.Focus()
    End Sub

    Private Sub btnN2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN2.Click
        InsertString("2")
        tbInput.Focus()
    End Sub

    Private Sub btnN3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN3.Click
        InsertString("3")
        tbInput.Focus()
    End Sub

    Private Sub btnN4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN4.Click
        InsertString("4")
        tbInput.Focus()
    End Sub

    Private Sub btnN5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN5.Click
        InsertString("5")
        tbInput.Focus()
    End Sub

    Private Sub btnN6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN6.Click
        InsertString("6")
        tbInput.Focus()
    End Sub

    Private Sub btnN7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN7.Click
        InsertString("7")
        tbInput.Focus()
    End Sub

    Private Sub btnN8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN8.Click
        InsertString("8")
        tbInput.Focus()
    End Sub

    Private Sub btnN9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN9.Click
        InsertString("9")
        tbInput.Focus()
    End Sub

    Private Sub btnESC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnESC.Click
        ' Closes without writing anything to the field.
        Close()
    End Sub

    Private Sub btnDiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiv.Click
        InsertString("/")
        tbInput.Focus()
    End Sub

    Private Sub btnMul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMul.Click
        InsertString("*")
        tbInput.Focus()
    End Sub

    Private Sub btnMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMin.Click
        InsertString("-")
        tbInput.Focus()
    End Sub

    Private Sub btnPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus.Click
        InsertString("+")
        tbInput.Focus()
    End Sub

    Private Sub btnFn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFn.Click
        ' The dialog is created lazily and created again if it was disposed; it is shown modally,
        ' so FnString is read only after it returns.
        If MyFunctions Is Nothing Then
            MyFunctions = New Functions()
            MyFunctions.MainForm = Me
        End If
        If MyFunctions.IsDisposed Then
            MyFunctions = New Functions()
        End If
        FnString = ""
        MyFunctions.ShowDialog()
        tbInput.Focus()
        If FnString <> "" Then InsertString(FnString)
    End Sub

    Private Sub btnErs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErs.Click
        tbInput.Focus()
        ' Focus goes to the input first so the simulated Backspace reaches the text box.
        SendKeys.Send("{BACKSPACE}")
    End Sub

    Private Sub btnPrntBgn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrntBgn.Click
        InsertString("[")
        tbInput.Focus()
    End Sub

    Private Sub btnPrntEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrntEnd.Click
        InsertString("]")
        tbInput.Focus()
    End Sub

    Private Sub BtnFscln_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFscln.Click
        InsertString(";")
        tbInput.Focus()
    End Sub

    Private Sub btnFhash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFhash.Click
        InsertString("#")
        tbInput.Focus()
    End Sub

    Private Sub btnCLRRST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLRRST.Click
        ' Toggles between "0" and the text from PluginMain.CurrentText: a first press shows 0, a
        ' second press restores the field's text.
        If tbInput.Text = "0" Then
            tbInput.Text = PluginMain.CurrentText
        Else
            tbInput.Text = "0"
        End If
        tbInput.SelectAll()
        tbInput.Focus()
    End Sub

    Private Sub btnMC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMC.Click
        MemoryStr = ""
        Memories()
        tbInput.Focus()
    End Sub

    Private Sub btnMR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMR.Click
        ' Pastes the stored expression text, which is re-evaluated with current values rather than
        ' recalling an old number.
        InsertString(MemoryStr)
        tbInput.Focus()
    End Sub

    Private Sub btnMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMS.Click
        ' Stores the raw input text, not Result; MS is enabled only while HasResult is true.
        MemoryStr = tbInput.Text
        Memories()
        tbInput.Focus()
    End Sub

    Private Sub btnEqu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEqu.Click
        If HasResult Then
            ' Replaces the expression with its value, selected so the next key starts a new entry.
            tbInput.Text = Result.ToString
            tbInput.SelectAll()
        End If
        tbInput.Focus()
    End Sub

    ''' <summary>
    ''' Drag state: MouseDown stores the grab point in client coordinates and MouseMove shifts the
    ''' form by the cursor's offset from it. Example: grabbed at (10,10) and moved to (15,12), the
    ''' form moves by (5,2), which brings the grab point back under the cursor.
    ''' </summary>
    Public MoveForm As Boolean
    Public MoveForm_MousePosition As Point
    Public Sub MoveForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MoveForm = True
            Me.Cursor = Cursors.NoMove2D
            MoveForm_MousePosition = e.Location
        End If
    End Sub

    Public Sub MoveForm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If MoveForm Then
            Me.Location = Location + (e.Location - MoveForm_MousePosition)
        End If
    End Sub

    Public Sub MoveForm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MoveForm = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Scales the client area and each direct child control's location, size and font by multi;
    ''' controls nested inside containers are not visited. With Option Strict Off the Double results
    ''' convert to Integer implicitly. Example at 1.5: a button at (20,40), 60x30, with a 10-point
    ''' font becomes (30,60), 90x45, with a 15-point font.
    ''' </summary>
    Friend Sub ResizeForm(ByRef myform As Form, ByVal multi As Double)
        myform.ClientSize = New Size(myform.ClientSize.Width * multi, _
                    myform.ClientSize.Height * multi)
        Dim i As Control
        For Each i In myform.Controls
            i.Location = New Point(i.Location.X * multi, i.Location.Y * multi)
            i.Size = New Size(i.Size.Width * multi, i.Size.Height * multi)
            i.Font = New Font(i.Font.Name, CSng(i.Font.Size * multi), i.Font.Style, i.Font.Unit)
        Next
    End Sub

End Class
