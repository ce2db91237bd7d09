' Plugin class whose event methods the host calls through Plugininterface. Init_event stores the
' host entry, creates the PluginForm and reads the comma-separated IgnoreFields list from the
' UCCNC_OSK section. When a text field is clicked, Textfieldclick_event records the field number
' and screen flag, reads the field's text into CurrentText, and shows the PluginForm modally with
' that text. These values are held in Friend fields. Most other events return without acting.
Imports Plugininterface
Imports System.Reflection

Public Class UCCNCplugin
    Friend UC As Plugininterface.Entry
    Friend LoopStop As Boolean
    Friend LoopWorking As Boolean
    Private FirstRun As Boolean = True
    Private MyForm As PluginForm
    ''' <summary>
    ''' A comma-separated list of field numbers, e.g. "5,12", whose clicks never open the keyboard.
    ''' </summary>
    Private IgnoreFields As String = ""
    Friend CurrentField As Integer = 0
    Friend CurrentAS3 As Boolean = False
    Friend CurrentText As String = ""

    Public Sub Init_event(ByVal UC As Plugininterface.Entry)
        Me.UC = UC
        MyForm = New PluginForm(Me)
        IgnoreFields = UC.Readkey("UCCNC_OSK", "IgnoreFields", "")
    End Sub

    Public Function Getproperties_event(ByVal Properties As Plugininterface.Entry.Pluginproperties) As Plugininterface.Entry.Pluginproperties
        Properties.author = "John Smith"
        Properties.pluginname = "On-Screen Keyboard"
        ' The reported version comes from the assembly's own version number.
        Properties.pluginversion = Assembly.GetExecutingAssembly().GetName().Version.ToString
        Return Properties
    End Function

    Public Sub Configure_event()
        Dim MyConfig As New ConfigForm(Me)
        MyConfig.ShowDialog()
    End Sub

    Public Sub Startup_event()
    End Sub
    Public Sub Showup_event()
    End Sub
    ''' <summary>
    ''' Any exception from closing the form is discarded, so shutdown continues.
    ''' </summary>
    Public Sub Shutdown_event()
        Try
            MyForm.Close()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Loop_event()
        ' While LoopStop is set, the whole body is skipped and LoopWorking keeps its last value.
        If LoopStop = True Then Exit Sub
        LoopWorking = True
        If MyForm Is Nothing Or MyForm.IsDisposed Then Exit Sub
        If FirstRun = True Then
            FirstRun = False
        End If

        Try

        Catch
        End Try
        LoopWorking = False
    End Sub

    Public Function Informplugin_event(ByVal Message As Object) As Object
        If Not (MyForm Is Nothing Or MyForm.IsDisposed) Then

        End If

        Dim sendback As String = "Return string by Plugintest"
        Return sendback
    End Function
    Public Sub Informplugins_event(ByVal Message As Object)
        If Not (MyForm Is Nothing Or MyForm.IsDisposed) Then

        End If
    End Sub

    Public Sub Buttonpress_event(ByVal ButtonNumber As Integer, ByVal OnScreen As Boolean)
    End Sub

    Public Sub Textfieldclick_event(ByVal labelnumber As Integer, ByVal Ismainscreen As Boolean)
        If Ismainscreen = True And (labelnumber = 1000 Or labelnumber = 216) Then Exit Sub 'Field 1000 is used by Manual Data Input, Field 216 is matrix editing
        ' Wrapping both sides in commas matches whole numbers only: with "5,12" the search text is
        ' ",5,12,", so field 12 matches ",12," while field 1, searched as ",1,", does not.
        If InStr("," & IgnoreFields & ",", "," & labelnumber.ToString & ",") > 0 Then Exit Sub
        CurrentField = labelnumber
        CurrentAS3 = Ismainscreen
        ' A closed form is disposed, so a fresh PluginForm is built whenever none exists or the
        ' old one was disposed.
        If MyForm Is Nothing Then MyForm = New PluginForm(Me)
        If MyForm.IsDisposed = True Then MyForm = New PluginForm(Me)
        ' On the main screen, fields 232 and 233 have percent signs removed, e.g. "100%" becomes
        ' "100".
        If CurrentAS3 And (CurrentField = 232 Or CurrentField = 233) Then
            CurrentText = (UC.Getfield(CurrentAS3, CurrentField)).Replace("%", "")
        Else
            CurrentText = UC.Getfield(CurrentAS3, CurrentField)
        End If
        MyForm.tbInput.Text = CurrentText
        MyForm.tbInput.Focus()
        ' ShowDialog blocks this event until the keyboard form closes.
        MyForm.ShowDialog()
    End Sub
    Public Sub Textfieldtexttyped_event(ByVal labelnumber As Integer, ByVal Ismainscreen As Boolean, ByVal text As String)
        If Ismainscreen = False Then Exit Sub
        If labelnumber <> 21000 Then Exit Sub
    End Sub

    Public Sub Cyclethreadstart_event()
    End Sub

End Class
