''' <summary>
''' A pop-up picker that hands one expression token back to the owning PluginForm and closes, and
''' also opens a SaveLoad dialog for save, load or clear. Each token button writes a fixed string
''' into MainForm.FnString and then closes the form, so FormClosing always runs after the choice and
''' can still rewrite it to lower case. Window position, the upper-case choice and the UltraLarge
''' choice are read from and written to the "OSK" section of PluginForm.MyIni across Load and
''' FormClosing. MainForm must be assigned before the form loads, since Load and every button
''' handler dereference it, and the form can be dragged by its background.
''' </summary>
Friend Class Functions
    Public MainForm As PluginForm
    ''' <summary>
    ''' Created on first use in CallSaveLoad and then reused, so the same SaveLoad instance is shown
    ''' again unless it has been disposed.
    ''' </summary>
    Dim MySaveLoad As SaveLoad

    Enum SaveLoadClearMode
        Save
        Load
        Clear
    End Enum

    ''' <summary>
    ''' Set by the Clear, Load and Save buttons just before CallSaveLoad, so it holds the mode of
    ''' the most recent request; it starts as Load.
    ''' </summary>
    Public SLCMode As SaveLoadClearMode = SaveLoadClearMode.Load
    ''' <summary>
    ''' Guards the one-time scaling in Functions_Load so the same instance is not passed to
    ''' ResizeForm a second time.
    ''' </summary>
    Dim Resized As Boolean = False

    Private Sub Functions_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim FnWinPos As Point
        ' The stored value is "X,Y" text, in the same form FormClosing writes it; the current
        ' location is passed as the third argument of GetKeyValue.
        Dim FnWinPosStr() As String = PluginForm.MyIni.GetKeyValue("OSK", "FuncWindowPos", Me.Location.X.ToString & "," & Me.Location.Y.ToString).Split(","c)
        ' For example "120,340" splits into "120" and "340" and gives Point(120, 340).
        FnWinPos = New Point(Convert.ToInt32(FnWinPosStr(0)), Convert.ToInt32(FnWinPosStr(1)))
        ' A saved point outside the primary screen's working area, say after a monitor change, is
        ' ignored and the form keeps its current location.
        If System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Contains(FnWinPos) Then Me.Location = FnWinPos
        ' Convert.ToBoolean accepts "True" and "False" in any letter case, which covers the
        ' Boolean.ToString text that FormClosing stores.
        cbtnUCase.Checked = Convert.ToBoolean(PluginForm.MyIni.GetKeyValue("OSK", "FuncUpperCase", "true"))
        cbtnUltraLarge.Checked = MainForm.UltraLarge
        ' Save is offered only while the main form reports a result.
        btnSave.Enabled = MainForm.HasResult

        If Not Resized Then
            ' Scaling is applied only for a multiplier above 1, and Resized is set even when no
            ' scaling was needed.
            If MainForm.ResizeMultiplier > 1 Then MainForm.ResizeForm(Me, MainForm.ResizeMultiplier)
            Resized = True
        End If
    End Sub

    Private Sub Functions_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A token chosen before Close, such as "SIN[", is turned into "sin[" here when upper case
        ' is off; closing with ESC lowers whatever FnString already held.
        If Not cbtnUCase.Checked Then MainForm.FnString = MainForm.FnString.ToLower
        PluginForm.MyIni.SetKeyValue("OSK", "FuncUpperCase", cbtnUCase.Checked.ToString)
        PluginForm.MyIni.SetKeyValue("OSK", "UltraLarge", cbtnUltraLarge.Checked.ToString)

        ' Pushes the checkbox state back to the main form after it has been persisted, the reverse
        ' of the copy made in Load.
        MainForm.UltraLarge = cbtnUltraLarge.Checked

        ' Mirrors the check in Load, so a position off the primary working area is not stored and
        ' the previous saved value stays.
        If System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Contains(Me.Location) Then
            PluginForm.MyIni.SetKeyValue("OSK", "FuncWindowPos", Me.Location.X.ToString & "," & Me.Location.Y.ToString)
        End If

    End Sub

    ''' <summary>
    ''' The checked state flips on the mouse press itself rather than waiting for a click.
    ''' </summary>
    Private Sub cbtnUCase_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cbtnUCase.MouseDown
        cbtnUCase.Checked = Not cbtnUCase.Checked
    End Sub

    Private Sub cbtnUltraLarge_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cbtnUltraLarge.MouseDown
        cbtnUltraLarge.Checked = Not cbtnUltraLarge.Checked
    End Sub

    Private Sub btnESC_Click(sender As System.Object, e As System.EventArgs) Handles btnESC.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the SaveLoad dialog modally, with SLCMode already set by the calling button; the
    ''' dialog receives this form through FuncForm, where the public SLCMode can be read.
    ''' </summary>
    Private Sub CallSaveLoad()
        If MySaveLoad Is Nothing Then
            MySaveLoad = New SaveLoad
            MySaveLoad.FuncForm = Me
            MySaveLoad.MainForm = MainForm
        End If

        ' A disposed form cannot be shown again, so a fresh SaveLoad is built with the same two
        ' references.
        If MySaveLoad.IsDisposed Then
            MySaveLoad = New SaveLoad
            MySaveLoad.FuncForm = Me
            MySaveLoad.MainForm = MainForm
        End If

        MySaveLoad.ShowDialog()
        ' Runs only after the modal dialog returns, putting keyboard focus back in the main form's
        ' input box.
        MainForm.tbInput.Focus()
    End Sub

    Private Sub btnClr_Click(sender As System.Object, e As System.EventArgs) Handles btnClr.Click
        SLCMode = SaveLoadClearMode.Clear
        CallSaveLoad()
    End Sub

    Private Sub btnLoad_Click(sender As System.Object, e As System.EventArgs) Handles btnLoad.Click
        SLCMode = SaveLoadClearMode.Load
        CallSaveLoad()
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        SLCMode = SaveLoadClearMode.Save
        CallSaveLoad()
    End Sub

    ''' <summary>
    ''' Function tokens like this one end with "[" so the argument is typed afterwards; the form
    ''' closes at once, which triggers FormClosing and its case handling.
    ''' </summary>
    Private Sub BtnFabs_Click(sender As System.Object, e As System.EventArgs) Handles BtnFabs.Click
        MainForm.FnString = "ABS["
        Me.Close()
    End Sub

    Private Sub BtnFacos_Click(sender As System.Object, e As System.EventArgs) Handles BtnFacos.Click
        MainForm.FnString = "ACOS["
        Me.Close()
    End Sub

    Private Sub BtnFasin_Click(sender As System.Object, e As System.EventArgs) Handles BtnFasin.Click
        MainForm.FnString = "ASIN["
        Me.Close()
    End Sub

    Private Sub BtnFatan_Click(sender As System.Object, e As System.EventArgs) Handles BtnFatan.Click
        MainForm.FnString = "ATAN["
        Me.Close()
    End Sub

    Private Sub BtnFcosh_Click(sender As System.Object, e As System.EventArgs) Handles BtnFcosh.Click
        MainForm.FnString = "COSH["
        Me.Close()
    End Sub

    Private Sub BtnFexp_Click(sender As System.Object, e As System.EventArgs) Handles BtnFexp.Click
        MainForm.FnString = "EXP["
        Me.Close()
    End Sub

    Private Sub BtnFfloor_Click(sender As System.Object, e As System.EventArgs) Handles BtnFfloor.Click
        MainForm.FnString = "FLOOR["
        Me.Close()
    End Sub

    Private Sub BtnFlog_Click(sender As System.Object, e As System.EventArgs) Handles BtnFlog.Click
        MainForm.FnString = "LOG["
        Me.Close()
    End Sub

    Private Sub BtnFlog10_Click(sender As System.Object, e As System.EventArgs) Handles BtnFlog10.Click
        MainForm.FnString = "LOG10["
        Me.Close()
    End Sub

    Private Sub BtnFmin_Click(sender As System.Object, e As System.EventArgs) Handles BtnFmin.Click
        MainForm.FnString = "MIN["
        Me.Close()
    End Sub

    Private Sub BtnFmax_Click(sender As System.Object, e As System.EventArgs) Handles BtnFmax.Click
        MainForm.FnString = "MAX["
        Me.Close()
    End Sub

    ''' <summary>
    ''' POW, like MIN and MAX, gets only the opening "[" here; how many arguments follow is left to
    ''' whatever is typed next.
    ''' </summary>
    Private Sub BtnFpow_Click(sender As System.Object, e As System.EventArgs) Handles BtnFpow.Click
        MainForm.FnString = "POW["
        Me.Close()
    End Sub

    Private Sub BtnFrnd_Click(sender As System.Object, e As System.EventArgs) Handles BtnFrnd.Click
        MainForm.FnString = "RND["
        Me.Close()
    End Sub

    Private Sub BtnFsin_Click(sender As System.Object, e As System.EventArgs) Handles BtnFsin.Click
        MainForm.FnString = "SIN["
        Me.Close()
    End Sub

    Private Sub BtnFsinh_Click(sender As System.Object, e As System.EventArgs) Handles BtnFsinh.Click
        MainForm.FnString = "SINH["
        Me.Close()
    End Sub

    Private Sub BtnFsqrt_Click(sender As System.Object, e As System.EventArgs) Handles BtnFsqrt.Click
        MainForm.FnString = "SQRT["
        Me.Close()
    End Sub

    Private Sub BtnFtan_Click(sender As System.Object, e As System.EventArgs) Handles BtnFtan.Click
        MainForm.FnString = "TAN["
        Me.Close()
    End Sub

    Private Sub BtnFtanh_Click(sender As System.Object, e As System.EventArgs) Handles BtnFtanh.Click
        MainForm.FnString = "TANH["
        Me.Close()
    End Sub

    ''' <summary>
    ''' Constant and variable tokens from here on carry no bracket, since they take no argument.
    ''' </summary>
    Private Sub BtnFpi_Click(sender As System.Object, e As System.EventArgs) Handles BtnFpi.Click
        MainForm.FnString = "PI"
        Me.Close()
    End Sub

    Private Sub BtnFe_Click(sender As System.Object, e As System.EventArgs) Handles BtnFe.Click
        MainForm.FnString = "E"
        Me.Close()
    End Sub

    ''' <summary>
    ''' The single-letter tokens X, Y, Z, A, B and C follow the same set-and-close pattern.
    ''' </summary>
    Private Sub BtnFx_Click(sender As Object, e As System.EventArgs) Handles BtnFx.Click
        MainForm.FnString = "X"
        Me.Close()
    End Sub

    Private Sub BtnFy_Click(sender As System.Object, e As System.EventArgs) Handles BtnFy.Click
        MainForm.FnString = "Y"
        Me.Close()
    End Sub

    Private Sub BtnFz_Click(sender As Object, e As System.EventArgs) Handles BtnFz.Click
        MainForm.FnString = "Z"
        Me.Close()
    End Sub

    Private Sub BtnFa_Click(sender As Object, e As System.EventArgs) Handles BtnFa.Click
        MainForm.FnString = "A"
        Me.Close()
    End Sub

    Private Sub BtnFb_Click(sender As Object, e As System.EventArgs) Handles BtnFb.Click
        MainForm.FnString = "B"
        Me.Close()
    End Sub

    Private Sub BtnFc_Click(sender As Object, e As System.EventArgs) Handles BtnFc.Click
        MainForm.FnString = "C"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Two-letter tokens starting with M, P, S and R are inserted exactly as written, subject only
    ''' to the lower-case conversion on closing.
    ''' </summary>
    Private Sub BtnFmx_Click(sender As System.Object, e As System.EventArgs) Handles BtnFmx.Click
        MainForm.FnString = "MX"
        Me.Close()
    End Sub

    Private Sub BtnFmy_Click(sender As System.Object, e As System.EventArgs) Handles BtnFmy.Click
        MainForm.FnString = "MY"
        Me.Close()
    End Sub

    Private Sub BtnFmz_Click(sender As Object, e As System.EventArgs) Handles BtnFmz.Click
        MainForm.FnString = "MZ"
        Me.Close()
    End Sub

    Private Sub BtnFma_Click(sender As Object, e As System.EventArgs) Handles BtnFma.Click
        MainForm.FnString = "MA"
        Me.Close()
    End Sub

    Private Sub BtnFmb_Click(sender As Object, e As System.EventArgs) Handles BtnFmb.Click
        MainForm.FnString = "MB"
        Me.Close()
    End Sub

    Private Sub BtnFmc_Click(sender As Object, e As System.EventArgs) Handles BtnFmc.Click
        MainForm.FnString = "MC"
        Me.Close()
    End Sub

    Private Sub BtnFpx_Click(sender As Object, e As System.EventArgs) Handles BtnFpx.Click
        MainForm.FnString = "PX"
        Me.Close()
    End Sub

    Private Sub BtnFpy_Click(sender As Object, e As System.EventArgs) Handles BtnFpy.Click
        MainForm.FnString = "PY"
        Me.Close()
    End Sub

    Private Sub BtnFpz_Click(sender As Object, e As System.EventArgs) Handles BtnFpz.Click
        MainForm.FnString = "PZ"
        Me.Close()
    End Sub

    Private Sub BtnFpa_Click(sender As Object, e As System.EventArgs) Handles BtnFpa.Click
        MainForm.FnString = "PA"
        Me.Close()
    End Sub

    Private Sub BtnFpb_Click(sender As Object, e As System.EventArgs) Handles BtnFpb.Click
        MainForm.FnString = "PB"
        Me.Close()
    End Sub

    Private Sub BtnFpc_Click(sender As Object, e As System.EventArgs) Handles BtnFpc.Click
        MainForm.FnString = "PC"
        Me.Close()
    End Sub

    Private Sub BtnFsx_Click(sender As System.Object, e As System.EventArgs) Handles BtnFsx.Click
        MainForm.FnString = "SX"
        Me.Close()
    End Sub

    Private Sub BtnFsy_Click(sender As System.Object, e As System.EventArgs) Handles BtnFsy.Click
        MainForm.FnString = "SY"
        Me.Close()
    End Sub

    Private Sub BtnFsz_Click(sender As Object, e As System.EventArgs) Handles BtnFsz.Click
        MainForm.FnString = "SZ"
        Me.Close()
    End Sub

    Private Sub BtnFsa_Click(sender As Object, e As System.EventArgs) Handles BtnFsa.Click
        MainForm.FnString = "SA"
        Me.Close()
    End Sub

    ''' <summary>
    ''' The Handles clause names btnFsb with a small b; Visual Basic identifiers are
    ''' case-insensitive, so it binds to the same control as BtnFsb would.
    ''' </summary>
    Private Sub BtnFsb_Click(sender As Object, e As System.EventArgs) Handles btnFsb.Click
        MainForm.FnString = "SB"
        Me.Close()
    End Sub

    Private Sub BtnFsc_Click(sender As Object, e As System.EventArgs) Handles BtnFsc.Click
        MainForm.FnString = "SC"
        Me.Close()
    End Sub

    Private Sub BtnFrx_Click(sender As System.Object, e As System.EventArgs) Handles BtnFrx.Click
        MainForm.FnString = "RX"
        Me.Close()
    End Sub

    Private Sub BtnFry_Click(sender As System.Object, e As System.EventArgs) Handles BtnFry.Click
        MainForm.FnString = "RY"
        Me.Close()
    End Sub

    Private Sub BtnFra_Click(sender As System.Object, e As System.EventArgs) Handles BtnFra.Click
        MainForm.FnString = "RA"
        Me.Close()
    End Sub

    ''' <summary>
    ''' FRO, SRO and JRO are three-letter tokens inserted unchanged.
    ''' </summary>
    Private Sub BtnFFRO_Click(sender As System.Object, e As System.EventArgs) Handles BtnFFRO.Click
        MainForm.FnString = "FRO"
        Me.Close()
    End Sub

    Private Sub BtnFSRO_Click(sender As System.Object, e As System.EventArgs) Handles BtnFSRO.Click
        MainForm.FnString = "SRO"
        Me.Close()
    End Sub

    Private Sub BtnFJRO_Click(sender As System.Object, e As System.EventArgs) Handles BtnFJRO.Click
        MainForm.FnString = "JRO"
        Me.Close()
    End Sub

#Region "Move form"
    ''' <summary>
    ''' True only between a left-button press and release on the form's own surface; presses on
    ''' child controls do not reach these handlers.
    ''' </summary>
    Public MoveForm As Boolean
    ''' <summary>
    ''' Grab point in form client coordinates, used as the fixed offset between the cursor and the
    ''' form's top-left corner while dragging.
    ''' </summary>
    Public MoveForm_MousePosition As Point

    Public Sub MoveForm_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Make sure the mouse button is the left button.
        If e.Button = MouseButtons.Left Then
            MoveForm = True
            Me.Cursor = Cursors.NoMove2D
            ' Storing the client position rather than the screen position lets MouseMove work
            ' purely with offsets.
            MoveForm_MousePosition = e.Location
        End If
    End Sub
    Public Sub MoveForm_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' For example, a press at (10,10) and a move event at (15,12) shifts the form by (5,2);
        ' the cursor then sits at (10,10) in client terms again, so the offset does not build up.
        If MoveForm Then
            ' Set the new form location.
            Me.Location = Me.Location + (e.Location - MoveForm_MousePosition)
        End If
    End Sub
    Public Sub MoveForm_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        ' Make sure the mouse button is the left button.
        If e.Button = MouseButtons.Left Then
            ' Only a left-button release ends the drag, matching the left-button check on press.
            MoveForm = False
            Me.Cursor = Cursors.Default
        End If
    End Sub
#End Region

End Class
