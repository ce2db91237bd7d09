''' <summary>
''' Stand-in for the host program, playing its part and no more: it loads the plug-in with the API
''' stand-in, runs the plug-in loop and clicks one main-screen field.
''' Command line: FIELD TEXT [X Y Z A B C], or configure.
''' </summary>
Module Host
    Sub Main(ByVal args() As String)
        If args.Length = 0 OrElse (args.Length = 1 AndAlso Not args(0) = "configure") Then
            Console.WriteLine("Usage: Host.exe FIELD TEXT [X Y Z A B C] | Host.exe configure")
            Exit Sub
        End If
        Dim UC As New Plugininterface.Entry
        Dim Field As Integer
        If args.Length > 1 Then
            Field = CInt(args(0))
            UC.MainFields(Field) = args(1)
            For i As Integer = 2 To Math.Min(args.Length, 8) - 1
                UC.WorkPos(i - 2) = Double.Parse(args(i), CultureInfo.InvariantCulture)
            Next
        End If
        ' The host's plug-in folder, where the plug-in keeps its ini file.
        IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "Plugins"))

        Dim Plugin As New UCCNC_OSK.UCCNCplugin
        Plugin.Init_event(UC)
        Dim Properties As Plugininterface.Entry.Pluginproperties = Plugin.Getproperties_event(New Plugininterface.Entry.Pluginproperties)
        Console.WriteLine(Properties.pluginname & " " & Properties.pluginversion & " by " & Properties.author)

        Dim LoopTimer As New Timer With {.Interval = 20}
        AddHandler LoopTimer.Tick, Sub() Plugin.Loop_event()
        LoopTimer.Start()
        If args.Length = 1 Then
            Plugin.Configure_event()
        Else
            Plugin.Textfieldclick_event(Field, True)
            Console.WriteLine("Field " & Field & " = " & UC.Getfield(True, Field))
        End If
        LoopTimer.Stop()
        Plugin.Shutdown_event()
    End Sub
End Module
