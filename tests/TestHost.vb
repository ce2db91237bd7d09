''' <summary>
''' Plays the host's part for the tests: starts the plug-in on the API stand-in and acts on the
''' forms it shows from a timer, while the modal call that showed them blocks.
''' </summary>
Friend Module TestHost
    Friend ReadOnly IniPath As String = IO.Path.Combine(Application.StartupPath, "Plugins", "UCCNC_OSK.ini")
    Private Failure As Exception
    ''' <summary>How many questions a message box put since the plug-in started.</summary>
    Friend Asked As Integer

    ''' <summary>A plug-in as the host starts it, on a new ini file.</summary>
    Friend Function Start(ByVal UC As Entry) As UCCNCplugin
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IniPath))
        IO.File.Delete(IniPath)
        PluginForm.MyIni = New IniFile
        Asked = 0
        Dim Plugin As New UCCNCplugin
        Plugin.Init_event(UC)
        Return Plugin
    End Function

    ''' <summary>Runs Act on the first visible form of type T; an assertion it fails closes the forms.</summary>
    Friend Function OnShown(Of T As Form)(ByVal Act As Action(Of T), Optional ByVal Which As Func(Of T, Boolean) = Nothing) As Timer
        Dim Tick As New Timer With {.Interval = 50}
        AddHandler Tick.Tick,
            Sub()
                Dim Shown As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(F) F.Visible AndAlso (Which Is Nothing OrElse Which(F)))
                If Shown Is Nothing Then Return
                Tick.Stop()
                Try
                    Act(Shown)
                Catch ex As Exception
                    If Failure Is Nothing Then Failure = ex
                    For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        F.Close()
                    Next
                End Try
            End Sub
        Tick.Start()
        Return Tick
    End Function

    ''' <summary>Clicks a field as the host does; returns whether the keyboard was shown.</summary>
    Friend Function Click(ByVal Plugin As UCCNCplugin, ByVal Field As Integer, ByVal IsMainScreen As Boolean, ByVal Act As Action(Of PluginForm)) As Boolean
        Dim Shown As Boolean = False
        Using OnShown(Of PluginForm)(Sub(F)
                                         Shown = True
                                         Act(F)
                                     End Sub)
            Failure = Nothing
            Plugin.Textfieldclick_event(Field, IsMainScreen)
        End Using
        If Failure IsNot Nothing Then Throw New Exception("Failed on the form", Failure)
        Return Shown
    End Function

    ''' <summary>Gives Reply to the next message box that asks a question.</summary>
    Friend Function Answer(ByVal Reply As DialogResult) As Timer
        Return OnShown(Of Form)(Sub(Box)
                                    Asked += 1
                                    Box.DialogResult = Reply
                                End Sub, Function(Box) Box.GetType().Name = "MessageBoxForm")
    End Function

    ''' <summary>Opens Fn, then Mode (Save, Load or Clr) and clicks a slot; ESC closes what stays open.</summary>
    Friend Sub PickSlot(ByVal F As PluginForm, ByVal Mode As String, ByVal Slot As Integer)
        Using OnShown(Of Functions)(Sub(Fn)
                                        Using OnShown(Of SaveLoad)(Sub(S)
                                                                       CType(S.Controls("btnM" & Slot.ToString("00")), Button).PerformClick()
                                                                       S.btnESC.PerformClick()
                                                                   End Sub)
                                            CType(Fn.Controls("btn" & Mode), Button).PerformClick()
                                        End Using
                                        Fn.btnESC.PerformClick()
                                    End Sub)
            F.btnFn.PerformClick()
        End Using
    End Sub

    ''' <summary>Raises a mouse event (Down, Move, Up) on a control, as the pointer would.</summary>
    Friend Sub Mouse(ByVal Target As Control, ByVal What As String, ByVal X As Integer, ByVal Y As Integer)
        Dim Handler = GetType(Control).GetMethod("OnMouse" & What, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Handler.Invoke(Target, {New MouseEventArgs(MouseButtons.Left, 1, X, Y, 0)})
    End Sub
End Module
