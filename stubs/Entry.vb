''' <summary>
''' Stand-in for the host program's plug-in API, which ships with the host and cannot be had here.
''' It holds the machine's state in public members that the example host and the tests set, and
''' answers the plug-in's calls from that state.
''' </summary>
Public Class Entry

    Public Class Pluginproperties
        Public author As String
        Public pluginname As String
        Public pluginversion As String
    End Class

    ''' <summary>Field texts by field number, on the main screen and on the jog screen.</summary>
    Public MainFields As New Dictionary(Of Integer, String)
    Public JogFields As New Dictionary(Of Integer, String)
    ''' <summary>Host variables #0 to #5066; the highest index is GetMaxVar.</summary>
    Public Vars(5066) As Double
    ''' <summary>Work positions, machine positions and scales, in axis order X Y Z A B C.</summary>
    Public WorkPos(5) As Double
    Public MachPos(5) As Double
    Public Scales() As Double = {1, 1, 1, 1, 1, 1}
    Public RotX, RotY, RotAngle As Double
    ''' <summary>Numbers of the LEDs that are on.</summary>
    Public LEDsOn As New HashSet(Of Integer)
    ''' <summary>Profile keys, keyed "section/key".</summary>
    Public ProfileKeys As New Dictionary(Of String, String)

    Public Function Readkey(ByVal section As String, ByVal key As String, ByVal defaultvalue As String) As String
        Dim value As String = Nothing
        If ProfileKeys.TryGetValue(section & "/" & key, value) Then Return value
        Return defaultvalue
    End Function

    Private Function Fields(ByVal isMainScreen As Boolean) As Dictionary(Of Integer, String)
        If isMainScreen Then Return MainFields
        Return JogFields
    End Function

    Public Function Getfield(ByVal isMainScreen As Boolean, ByVal fieldnumber As Integer) As String
        Dim text As String = Nothing
        If Fields(isMainScreen).TryGetValue(fieldnumber, text) Then Return text
        Return ""
    End Function

    Public Function Getfielddouble(ByVal isMainScreen As Boolean, ByVal fieldnumber As Integer) As Double
        Return Double.Parse(Getfield(isMainScreen, fieldnumber), CultureInfo.InvariantCulture)
    End Function

    Public Function Getfieldint(ByVal isMainScreen As Boolean, ByVal fieldnumber As Integer) As Integer
        Return Convert.ToInt32(Getfielddouble(isMainScreen, fieldnumber))
    End Function

    Public Sub Setfield(ByVal isMainScreen As Boolean, ByVal value As Double, ByVal fieldnumber As Integer)
        Fields(isMainScreen)(fieldnumber) = value.ToString(CultureInfo.InvariantCulture)
    End Sub

    ''' <summary>The stand-in has no screen, so no field holds the focus and none needs checking.</summary>
    Public Sub Focusoutoffield()
    End Sub

    Public Sub Validatefield(ByVal isMainScreen As Boolean, ByVal fieldnumber As Integer)
    End Sub

    Public Function GetMaxVar() As Integer
        Return UBound(Vars)
    End Function

    Public Function Getvar(ByVal varnumber As Integer) As Double
        Return Vars(varnumber)
    End Function

    Public Function GetXpos() As Double
        Return WorkPos(0)
    End Function
    Public Function GetYpos() As Double
        Return WorkPos(1)
    End Function
    Public Function GetZpos() As Double
        Return WorkPos(2)
    End Function
    Public Function GetApos() As Double
        Return WorkPos(3)
    End Function
    Public Function GetBpos() As Double
        Return WorkPos(4)
    End Function
    Public Function GetCpos() As Double
        Return WorkPos(5)
    End Function

    Public Function GetXmachpos() As Double
        Return MachPos(0)
    End Function
    Public Function GetYmachpos() As Double
        Return MachPos(1)
    End Function
    Public Function GetZmachpos() As Double
        Return MachPos(2)
    End Function
    Public Function GetAmachpos() As Double
        Return MachPos(3)
    End Function
    Public Function GetBmachpos() As Double
        Return MachPos(4)
    End Function
    Public Function GetCmachpos() As Double
        Return MachPos(5)
    End Function

    Public Function GetXscale() As Double
        Return Scales(0)
    End Function
    Public Function GetYscale() As Double
        Return Scales(1)
    End Function
    Public Function GetZscale() As Double
        Return Scales(2)
    End Function
    Public Function GetAscale() As Double
        Return Scales(3)
    End Function
    Public Function GetBscale() As Double
        Return Scales(4)
    End Function
    Public Function GetCscale() As Double
        Return Scales(5)
    End Function

    Public Sub GetRotate(ByRef x As Double, ByRef y As Double, ByRef angle As Double)
        x = RotX
        y = RotY
        angle = RotAngle
    End Sub

    Public Function GetLED(ByVal lednumber As Integer) As Boolean
        Return LEDsOn.Contains(lednumber)
    End Function

End Class
