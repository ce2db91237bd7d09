''' <summary>
''' A dialog with ten memory buttons that clears, loads or saves an expression in the
''' "SavedExpressions" ini section. The action depends on FuncForm.SLCMode. FuncForm and MainForm
''' must be assigned before the form loads, because Load reads FuncForm.SLCMode and
''' MainForm.ResizeMultiplier. Each button passes its slot number, 1 to 10, to Process, which maps
''' it to ini key Expression0 to Expression9. A successful load or save closes both this dialog and
''' FuncForm. The window's top-left position is kept in OSK/SaveLoadWindowPos between openings.
''' </summary>
Friend Class SaveLoad
    Public FuncForm As Functions
    Public MainForm As PluginForm
    ''' <summary>
    ''' Makes sure ResizeForm scales the controls only once, even if Load runs again on the same
    ''' instance.
    ''' </summary>
    Private Resized As Boolean = False

    Private Sub SaveLoad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case FuncForm.SLCMode
            Case Functions.SaveLoadClearMode.Clear
                Text = "Select expression to clear"
            Case Functions.SaveLoadClearMode.Load
                Text = "Select expression to load"
            Case Functions.SaveLoadClearMode.Save
                Text = "Select location to save expression"
        End Select
        ' The default is the current location, so a missing key leaves the window where it is; the
        ' stored format is "X,Y", e.g. "120,80" becomes Point(120, 80).
        Dim SavedPos As String = PluginForm.MyIni.GetKeyValue("OSK", "SaveLoadWindowPos", Location.X.ToString + "," + Location.Y.ToString)
        Dim sp As String() = SavedPos.Split(","c)
        Dim p As New Point(Convert.ToInt32(sp(0)), Convert.ToInt32(sp(1)))
        ' The saved point is applied only if it lies inside the primary screen's working area, so
        ' a position that is off-screen there is ignored.
        If System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Contains(p) Then Location = p
        UpdateButtonTexts()
        If Resized = False Then
            If MainForm.ResizeMultiplier > 1 Then
                MainForm.ResizeForm(Me, MainForm.ResizeMultiplier)
            End If
            Resized = True
        End If
    End Sub

    Private Sub SaveLoad_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Uses the same working-area test as Load, so a position outside the primary screen is
        ' never written.
        If System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Contains(Location) Then PluginForm.MyIni.SetKeyValue("OSK", "SaveLoadWindowPos", Location.X.ToString + "," + Location.Y.ToString)
    End Sub

    Private Sub UpdateButtonTexts()
        btnM01.Text = GetButtonText(1)
        btnM02.Text = GetButtonText(2)
        btnM03.Text = GetButtonText(3)
        btnM04.Text = GetButtonText(4)
        btnM05.Text = GetButtonText(5)
        btnM06.Text = GetButtonText(6)
        btnM07.Text = GetButtonText(7)
        btnM08.Text = GetButtonText(8)
        btnM09.Text = GetButtonText(9)
        btnM10.Text = GetButtonText(10)
    End Sub


    ''' <summary>
    ''' Builds the label from the slot number plus any stored expression; e.g. slot 3 holding "2*PI"
    ''' in Expression2 gives "3: 2*PI", and an empty slot gives just "3".
    ''' </summary>
    Private Function GetButtonText(ByVal sorsz As Integer) As String
        Dim ButtonText As String = sorsz.ToString
        ' Keys are zero-based, so slot 1 reads Expression0 and slot 10 reads Expression9.
        Dim Expression As String = PluginForm.MyIni.GetKeyValue("SavedExpressions", "Expression" & (sorsz - 1).ToString, "")
        If Expression <> "" Then ButtonText += ": " + Expression
        Return ButtonText
    End Function

    Private Sub Process(ByVal sorsz As Integer)
        Dim Expression As String = PluginForm.MyIni.GetKeyValue("SavedExpressions", "Expression" & (sorsz - 1).ToString, "")
        Select Case FuncForm.SLCMode
            ' Clear
            Case Functions.SaveLoadClearMode.Clear
                ' In Clear and Load modes an empty slot does nothing: no prompt appears and the
                ' dialog stays open.
                If Expression <> "" Then
                    If MessageBox.Show("Clear expression" & ControlChars.CrLf & ControlChars.CrLf & Expression & ControlChars.CrLf & ControlChars.CrLf + "from memory " + sorsz.ToString + "?", "Clear expression", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        ' Clearing writes an empty string instead of removing the key;
                        ' GetButtonText and Process both treat an empty value as an unused slot.
                        PluginForm.MyIni.SetKeyValue("SavedExpressions", "Expression" & (sorsz - 1).ToString, "")
                        ' Clear mode keeps the dialog open, so the labels are refreshed to show
                        ' the now-empty slot.
                        UpdateButtonTexts()
                    End If
                End If
                ' Load
            Case Functions.SaveLoadClearMode.Load
                If Expression <> "" Then
                    MainForm.InputText = Expression
                    ' The loaded expression replaces MainForm.InputText, and then FuncForm and
                    ' this dialog are both closed.
                    FuncForm.Close()
                    Close()
                End If
            ' Save
            Case Functions.SaveLoadClearMode.Save
                ' An empty slot is saved at once, while an occupied one needs a Yes in the
                ' overwrite prompt; answering No keeps both dialogs open.
                If Expression = "" Then
                    PluginForm.MyIni.SetKeyValue("SavedExpressions", "Expression" & (sorsz - 1).ToString, MainForm.InputText)
                    FuncForm.Close()
                    Close()
                Else
                    If MessageBox.Show("Overwrite expression" & ControlChars.CrLf & ControlChars.CrLf & Expression & ControlChars.CrLf & ControlChars.CrLf + "with" & ControlChars.CrLf & ControlChars.CrLf & MainForm.InputText & ControlChars.CrLf & ControlChars.CrLf + "in memory " + sorsz.ToString + "?", "Overwrite memory", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        PluginForm.MyIni.SetKeyValue("SavedExpressions", "Expression" & (sorsz - 1).ToString, MainForm.InputText)
                        FuncForm.Close()
                        Close()
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Escape closes only this dialog and leaves FuncForm open.
    ''' </summary>
    Private Sub btnESC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnESC.Click
        Close()
    End Sub

    ''' <summary>
    ''' Each memory button handler passes its own fixed slot number to Process.
    ''' </summary>
    Private Sub btnM01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM01.Click
        Process(1)
    End Sub
    Private Sub btnM02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM02.Click
        Process(2)
    End Sub
    Private Sub btnM03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM03.Click
        Process(3)
    End Sub
    Private Sub btnM04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM04.Click
        Process(4)
    End Sub
    Private Sub btnM05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM05.Click
        Process(5)
    End Sub
    Private Sub btnM06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM06.Click
        Process(6)
    End Sub
    Private Sub btnM07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM07.Click
        Process(7)
    End Sub
    Private Sub btnM08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM08.Click
        Process(8)
    End Sub
    Private Sub btnM09_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM09.Click
        Process(9)
    End Sub
    Private Sub btnM10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM10.Click
        Process(10)
    End Sub
End Class
