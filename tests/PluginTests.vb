''' <summary>What the plug-in does, one test each, through the plug-in as the host starts it.</summary>
Public Class PluginTests

    <Fact>
    Public Sub LoadsInTheHost()
        Dim Plugin As UCCNCplugin = Start(New Entry)
        Dim Properties As Entry.Pluginproperties = Plugin.Getproperties_event(New Entry.Pluginproperties)
        Assert.Equal("On-Screen Keyboard", Properties.pluginname)
        Assert.Equal("John Smith", Properties.author)
        ' The reported version must equal the version of the assembly that holds UCCNCplugin.
        Assert.Equal(GetType(UCCNCplugin).Assembly.GetName().Version.ToString, Properties.pluginversion)
    End Sub

    <Fact>
    Public Sub FieldClickOpensTheKeyboardWithTheFieldsTextSelected()
        Dim UC As New Entry
        ' Field 913 exists only on the jog screen, so the click passes False for the main-screen
        ' flag.
        UC.JogFields(913) = "75"
        Assert.True(Click(Start(UC), 913, False, Sub(F)
                                                     Assert.Equal("75", F.tbInput.SelectedText)
                                                     F.btnESC.PerformClick()
                                                 End Sub))
    End Sub

    <Fact>
    Public Sub KeysTypeAndClrRstToggles()
        Dim UC As New Entry
        UC.MainFields(2) = "10.5"
        Click(Start(UC), 2, True, Sub(F)
                                      ' Pressing each key once must append its character in order;
                                      ' btnFscln gives ";" and btnFhash gives "#".
                                      For Each Key As Button In {F.btnN1, F.btnN2, F.btnN3, F.btnN4, F.btnN5, F.btnN6, F.btnN7, F.btnN8, F.btnN9, F.btnN0, F.btnNPt,
                                                                 F.btnPlus, F.btnMin, F.btnMul, F.btnDiv, F.btnPrntBgn, F.btnPrntEnd, F.btnFscln, F.btnFhash}
                                          Key.PerformClick()
                                      Next
                                      Assert.Equal("1234567890.+-*/[];#", F.tbInput.Text)
                                      ' The first CLR/RST press puts "0" in the box, and the
                                      ' second brings back the field's own text.
                                      F.btnCLRRST.PerformClick()
                                      Assert.Equal("0", F.tbInput.Text)
                                      F.btnCLRRST.PerformClick()
                                      Assert.Equal("10.5", F.tbInput.Text)
                                      F.btnESC.PerformClick()
                                  End Sub)
    End Sub

    <Fact>
    Public Sub InputIsEvaluatedAsItIsTyped()
        Click(Start(New Entry), 2, True, Sub(F)
                                             ' Setting Text directly is enough to trigger
                                             ' evaluation. A good result fills the status with
                                             ' "Result: 3" and a blank line, and turns the box
                                             ' light green.
                                             F.tbInput.Text = "1+2"
                                             Assert.Equal({"Result: 3", ""}, F.tbStatus.Lines)
                                             Assert.Equal(Color.LightGreen, F.tbInput.BackColor)
                                             ' A parse error fills three lines: the text, a caret
                                             ' under the fault, and the message. Both prefixes are
                                             ' seven characters long, so "  ^" points at index 2,
                                             ' the "*".
                                             F.tbInput.Text = "1+*2"
                                             Assert.Equal({"Parse: 1+*2", "  Pos:   ^", "Syntax error"}, F.tbStatus.Lines)
                                             Assert.Equal(Color.Red, F.tbInput.BackColor)
                                             ' An assignment is refused at this prompt, and
                                             ' HasResult stays False.
                                             F.tbInput.Text = "#1=2"
                                             Assert.Contains("Only expression allowed", F.tbStatus.Text)
                                             Assert.False(F.HasResult)
                                             F.btnESC.PerformClick()
                                         End Sub)
    End Sub

    <Fact>
    Public Sub EnterWritesTheTypedExpressionsValueIntoTheField()
        Dim UC As New Entry
        UC.MainFields(2) = "10.5"
        Click(Start(UC), 2, True, Sub(F)
                                      ' The keys build "2*3+1", and Enter writes its value, 7,
                                      ' into main field 2 in place of "10.5".
                                      F.btnN2.PerformClick()
                                      F.btnMul.PerformClick()
                                      F.btnN3.PerformClick()
                                      F.btnPlus.PerformClick()
                                      F.btnN1.PerformClick()
                                      F.btnNEnt.PerformClick()
                                  End Sub)
        ' The field is read after the keyboard has closed.
        Assert.Equal("7", UC.Getfield(True, 2))
    End Sub

    <Fact>
    Public Sub EnterWithoutValueAndEscLeaveTheFieldAlone()
        Dim UC As New Entry
        UC.MainFields(2) = "10.5"
        Dim Plugin As UCCNCplugin = Start(UC)
        Click(Plugin, 2, True, Sub(F)
                                   ' Enter with empty input writes nothing.
                                   F.tbInput.Text = ""
                                   F.btnNEnt.PerformClick()
                               End Sub)
        Click(Plugin, 2, True, Sub(F)
                                   F.tbInput.Text = "3"
                                   ' Esc drops the typed "3" even though it is a valid value.
                                   F.btnESC.PerformClick()
                               End Sub)
        Assert.Equal("10.5", UC.Getfield(True, 2))
    End Sub

    <Fact>
    Public Sub EqualsKeyPutsTheValueInPlaceOfTheExpression()
        Click(Start(New Entry), 2, True, Sub(F)
                                             F.tbInput.Text = "2*3.5"
                                             ' The = key replaces the expression with its value:
                                             ' 2*3.5 = 7.
                                             F.btnEqu.PerformClick()
                                             Assert.Equal("7", F.tbInput.Text)
                                             F.btnESC.PerformClick()
                                         End Sub)
    End Sub

    <Fact>
    Public Sub MemoryKeysStoreRecallAndClearTheExpression()
        Dim Plugin As UCCNCplugin = Start(New Entry)
        Click(Plugin, 2, True, Sub(F)
                                   ' MR starts disabled while no memory is held.
                                   Assert.False(F.btnMR.Enabled)
                                   F.tbInput.Text = "2+3"
                                   F.btnMS.PerformClick()
                                   F.tbInput.Text = "4*"
                                   Assert.False(F.btnMS.Enabled)
                                   ' With the caret after "4*", MR inserts the stored text itself
                                   ' rather than its value, giving "4*2+3". MS was disabled just
                                   ' before because "4*" does not evaluate.
                                   F.tbInput.SelectionStart = 2
                                   F.btnMR.PerformClick()
                                   Assert.Equal("4*2+3", F.tbInput.Text)
                                   F.btnESC.PerformClick()
                               End Sub)
        ' The stored memory is read back from the plug-in's ini file, section OSK, key Memory,
        ' once the keyboard has closed.
        Dim Saved As New IniFile
        Saved.Load(IniPath, False)
        Assert.Equal("2+3", Saved.GetKeyValue("OSK", "Memory", ""))
        Click(Plugin, 2, True, Sub(F)
                                   ' In the second opening MR is enabled because memory was kept;
                                   ' MC clears it and MR turns disabled.
                                   F.btnMC.PerformClick()
                                   Assert.False(F.btnMR.Enabled)
                                   F.btnESC.PerformClick()
                               End Sub)
    End Sub

    <Fact>
    Public Sub ExpressionsReadTheMachinesValues()
        ' Every source gets its own band of numbers, so reading the wrong source shows up as a
        ' wrong value.
        Dim UC As New Entry With {.WorkPos = {1, 2, 3, 4, 5, 6}, .MachPos = {11, 12, 13, 14, 15, 16}, .Scales = {31, 32, 33, 34, 35, 36},
                                  .RotX = 41, .RotY = 42, .RotAngle = 43}
        For i As Integer = 0 To 5
            ' PX to PC read host variables #5061 to #5066, set here to 21 to 26.
            UC.Vars(5061 + i) = 21 + i
        Next
        UC.Vars(100) = 9
        ' FRO and SRO read main fields 232 and 233 with the "%" dropped, and JRO reads jog field
        ' 913.
        UC.MainFields(232) = "80%"
        UC.MainFields(233) = "90%"
        UC.MainFields(5) = "1.25"
        UC.JogFields(913) = "70"
        UC.JogFields(6) = "2.5"
        ' LED[7] is on and gives 1; LED[8] is off and gives 0.
        UC.LEDsOn.Add(7)
        ' Names and Values pair by index: each name, typed alone, must show its value on the
        ' status's first line.
        Dim Names() As String = Split("X Y Z A B C MX MY MZ MA MB MC PX PY PZ PA PB PC SX SY SZ SA SB SC RX RY RA FRO SRO JRO FIELD[5] JOGFIELD[6] LED[7] LED[8] #100")
        Dim Values() As Double = {1, 2, 3, 4, 5, 6, 11, 12, 13, 14, 15, 16, 21, 22, 23, 24, 25, 26, 31, 32, 33, 34, 35, 36, 41, 42, 43, 80, 90, 70, 1.25, 2.5, 1, 0, 9}
        Click(Start(UC), 2, True, Sub(F)
                                      For i As Integer = 0 To Names.Length - 1
                                          F.tbInput.Text = Names(i)
                                          Assert.Equal(Names(i) & " " & Values(i), Names(i) & " " & F.tbStatus.Lines(0).Replace("Result: ", ""))
                                      Next
                                      F.btnESC.PerformClick()
                                  End Sub)
    End Sub

    <Fact>
    Public Sub FunctionsWindowInsertsNamesInTheChosenCase()
        Click(Start(New Entry), 2, True, Sub(F)
                                             Using OnShown(Of Functions)(Sub(Fn)
                                                                             Assert.True(Fn.cbtnUCase.Checked)
                                                                             ' UCase starts checked, so pressing it clears the
                                                                             ' check, and the name is then inserted in lower case
                                                                             ' with its opening bracket, "sqrt[".
                                                                             Mouse(Fn.cbtnUCase, "Down", 5, 5)
                                                                             Mouse(Fn.cbtnUltraLarge, "Down", 5, 5)
                                                                             Fn.BtnFsqrt.PerformClick()
                                                                         End Sub)
                                                 F.btnFn.PerformClick()
                                             End Using
                                             Assert.Equal("sqrt[", F.tbInput.Text)
                                             ' Pressing UltraLarge in the Functions window sets
                                             ' UltraLarge on the keyboard window.
                                             Assert.True(F.UltraLarge)
                                             F.btnESC.PerformClick()
                                         End Sub)
    End Sub

    <Fact>
    Public Sub SavedExpressionsAreSavedLoadedAndCleared()
        Click(Start(New Entry), 2, True, Sub(F)
                                             F.tbInput.Text = "2+3"
                                             ' Slot 1 is still free here, so this save runs
                                             ' outside Answer; the second save overwrites a taken
                                             ' slot and so runs inside it.
                                             PickSlot(F, "Save", 1)
                                             F.tbInput.Text = "4*5"
                                             Using Answer(DialogResult.Yes)
                                                 PickSlot(F, "Save", 1)
                                             End Using
                                             F.tbInput.Text = "0"
                                             ' Loading slot 1 replaces the "0" in the box with the
                                             ' overwritten expression.
                                             PickSlot(F, "Load", 1)
                                             Assert.Equal("4*5", F.tbInput.Text)
                                             Using Answer(DialogResult.Yes)
                                                 PickSlot(F, "Clr", 1)
                                             End Using
                                             ' Two questions were asked, for the overwrite and for
                                             ' the clear; the first save asked none.
                                             Assert.Equal(2, Asked)
                                             ' Slot numbers map to keys one lower, so slot 1 is
                                             ' stored as Expression0.
                                             Assert.Equal("", PluginForm.MyIni.GetKeyValue("SavedExpressions", "Expression0", ""))
                                             F.btnESC.PerformClick()
                                         End Sub)
    End Sub

    <Fact>
    Public Sub SettingsSurviveARestart()
        Click(Start(New Entry), 2, True, Sub(F)
                                             ' Memory, slot 2, lower case and UltraLarge are all
                                             ' set in this first run so that the second run can
                                             ' check each of them.
                                             F.tbInput.Text = "7*6"
                                             F.btnMS.PerformClick()
                                             PickSlot(F, "Save", 2)
                                             Using OnShown(Of Functions)(Sub(Fn)
                                                                             Mouse(Fn.cbtnUCase, "Down", 5, 5)
                                                                             Mouse(Fn.cbtnUltraLarge, "Down", 5, 5)
                                                                             Fn.btnESC.PerformClick()
                                                                         End Sub)
                                                 F.btnFn.PerformClick()
                                             End Using
                                             ' Moving the window before Esc is what gives the
                                             ' position the restart must find.
                                             F.Location = New Point(100, 120)
                                             F.btnESC.PerformClick()
                                         End Sub)
        ' Replacing MyIni with an empty IniFile before restarting means every checked setting must
        ' come from what was written to the file.
        PluginForm.MyIni = New IniFile
        Dim Restarted As New UCCNCplugin
        Restarted.Init_event(New Entry)
        Click(Restarted, 2, True, Sub(F)
                                      ' The window position is stored as "X,Y".
                                      Assert.Equal("100,120", PluginForm.MyIni.GetKeyValue("OSK", "MainWindowPos", ""))
                                      ' With UltraLarge kept on, the multiplier is 1.5; without
                                      ' it, on this screen, the multiplier is 1.25, as
                                      ' AllThreeWindowsScaleOnALargeScreen checks.
                                      Assert.Equal(1.5, F.ResizeMultiplier)
                                      F.btnMR.PerformClick()
                                      Assert.Equal("7*6", F.tbInput.Text)
                                      Using OnShown(Of Functions)(Sub(Fn)
                                                                      Assert.False(Fn.cbtnUCase.Checked)
                                                                      Assert.True(Fn.cbtnUltraLarge.Checked)
                                                                      Fn.btnESC.PerformClick()
                                                                  End Sub)
                                          F.btnFn.PerformClick()
                                      End Using
                                      ' The box is emptied first, so the text that follows can
                                      ' only come from slot 2.
                                      F.tbInput.Text = ""
                                      PickSlot(F, "Load", 2)
                                      Assert.Equal("7*6", F.tbInput.Text)
                                      F.btnESC.PerformClick()
                                  End Sub)
    End Sub

    <Fact>
    Public Sub AllThreeWindowsScaleOnALargeScreen()
        Dim Plugin As UCCNCplugin = Start(New Entry)
        ' CInt rounds each scaled side; a 60-pixel side, for example, becomes 75.
        Dim Scaled = Function(Plain As Size) New Size(CInt(Plain.Width * 1.25), CInt(Plain.Height * 1.25))
        ' These windows are built but never shown, so their button sizes are the unscaled ones to
        ' compare against.
        Dim PlainButtons() As Size = {New PluginForm(Plugin).btnN1.Size, New Functions().BtnFabs.Size, New SaveLoad().btnM01.Size}
        ' The test command's screen is 1024 pixels high: less than twice the keyboard's height.
        Click(Plugin, 2, True, Sub(F)
                                   Assert.Equal(1.25, F.ResizeMultiplier)
                                   Assert.Equal(Scaled(PlainButtons(0)), F.btnN1.Size)
                                   Using OnShown(Of Functions)(Sub(Fn)
                                                                   Assert.Equal(Scaled(PlainButtons(1)), Fn.BtnFabs.Size)
                                                                   Using OnShown(Of SaveLoad)(Sub(S)
                                                                                                  Assert.Equal(Scaled(PlainButtons(2)), S.btnM01.Size)
                                                                                                  S.btnESC.PerformClick()
                                                                                              End Sub)
                                                                       ' The SaveLoad window is reached through the
                                                                       ' Functions window's Load button, so scaling is also
                                                                       ' checked on a window opened from another.
                                                                       Fn.btnLoad.PerformClick()
                                                                   End Using
                                                                   Fn.btnESC.PerformClick()
                                                               End Sub)
                                       F.btnFn.PerformClick()
                                   End Using
                                   F.btnESC.PerformClick()
                               End Sub)
    End Sub

    <Fact>
    Public Sub WindowIsDraggedByItsClientArea()
        Click(Start(New Entry), 2, True, Sub(F)
                                             Dim Before As Point = F.Location
                                             ' A press at (10,10) and a move to (15,12) must shift
                                             ' the window by (5,2).
                                             Mouse(F, "Down", 10, 10)
                                             Mouse(F, "Move", 15, 12)
                                             Mouse(F, "Up", 15, 12)
                                             ' This move comes after the button is released, so it
                                             ' must not move the window.
                                             Mouse(F, "Move", 40, 40)
                                             Assert.Equal(Before + New Size(5, 2), F.Location)
                                             F.btnESC.PerformClick()
                                         End Sub)
    End Sub

    <Fact>
    Public Sub ShutdownClosesTheKeyboardOnceTheHostLoopIsIdle()
        Dim Plugin As UCCNCplugin = Start(New Entry)
        Click(Plugin, 2, True, Sub(F)
                                   ' LoopWorking is set as though the host loop were mid-run;
                                   ' under that flag Shutdown only sets LoopStop and the keyboard
                                   ' stays visible.
                                   Plugin.LoopWorking = True
                                   Plugin.Shutdown_event()
                                   ' Messages are pumped for 300 ms, so a close posted to the
                                   ' window would run within the wait.
                                   Dim Until As Date = Now.AddMilliseconds(300)
                                   While Now < Until
                                       Application.DoEvents()
                                       Threading.Thread.Sleep(10)
                                   End While
                                   Assert.True(F.Visible)
                                   Assert.True(Plugin.LoopStop)
                                   ' LoopWorking is cleared before the handler returns, leaving
                                   ' the loop idle.
                                   Plugin.LoopWorking = False
                               End Sub)
    End Sub

    <Fact>
    Public Sub ConfigureOpensConfigForm()
        Dim Shown As Boolean = False
        Using OnShown(Of ConfigForm)(Sub(C)
                                         Shown = True
                                         ' Closing the window from its own shown handler lets
                                         ' Configure_event return, so the test does not wait on
                                         ' the window.
                                         C.Close()
                                     End Sub)
            Start(New Entry).Configure_event()
        End Using
        Assert.True(Shown)
    End Sub

End Class
