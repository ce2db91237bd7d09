''' <summary>
''' Evaluates one-line arithmetic expressions over a shared array of doubles, and can assign a
''' result to a slot with the form "#n=expr". Evaluate first normalises the text: it upper-cases it,
''' removes spaces and tabs, and turns commas into dots. A recursive-descent parser then walks the
''' text through one shared cursor (iParsePtr/cAChr) that Leptet advances. SorFeld handles the
''' optional assignment, Kifejezes handles + and -, Tag handles *, / and %, Hatvany handles ^, and
''' Tenyezo reads one operand. Parse failures are thrown as cEvalException codes, which Evaluate
''' turns into ErrorText and a caret string. Per-run flags and collections record memory reads,
''' reads of uninitialised slots, writes and two compatibility flags.
''' </summary>
Friend Class cEval

    ''' <summary>
    ''' One memory read: the slot index and the value it held the first time it was read during the
    ''' current evaluation.
    ''' </summary>
    Public Structure TMemRead
        Public Index As Integer
        Public Value As Double
    End Structure

#Region "Evaluation error codes"
    ''' <summary>
    ''' Codes carried in cEvalException.Code; Evaluate picks the message and the caret offset by
    ''' code, and only General carries its own message text.
    ''' </summary>
    Private Enum eEvalError
        General = 0
        SyntaxError = 1
        IndexOutOfRange = 2
        ParentExpected = 3
        SemicolonExpected = 4
        UndefinedFuncOrConst = 5
        DivisionByZero = 6
        ParameterExpected = 7
    End Enum
#End Region

#Region "Parsed function enumeration"
    ''' <summary>
    ''' Each value equals the entry's position in sFN, because lookups start at UnDef (-1) and add
    ''' one per entry; UserDef (20) is the position of the first user-added name, so the second
    ''' added name resolves to 21.
    ''' </summary>
    Private Enum FunctionId
        UnDef = -1
        abs = 0
        acos = 1
        asin = 2
        atan = 3
        cosh = 4
        exp = 5
        floor = 6
        log = 7
        Log10 = 8
        min = 9
        max = 10
        pow = 11
        rnd = 12
        sin = 13
        sinh = 14
        Sqrt = 15
        tan = 16
        tanh = 17
        Pi = 18
        Euler = 19
        UserDef = 20
    End Enum

    Public Enum eFNType
        UnDef = -1
        Internal = 0
        UserDef = 1
    End Enum

#End Region

#Region "Evaluator member variables"
    ''' <summary>
    ''' Upper-case names whose order must match FunctionId; AddFunction appends user names after
    ''' "E", so their positions map onto UserDef and above.
    ''' </summary>
    Private sFN() As String = {"ABS", "ACOS", "ASIN", "ATAN", "COSH", "EXP", _
                               "FLOOR", "LOG", "LOG10", "MIN", "MAX", "POW", _
                               "RND", "SIN", "SINH", "SQRT", "TAN", "TANH", _
                               "PI", "E"}
    ''' <summary>
    ''' Fuggveny passes a four-element array with the first parameter in slot 1 and the second in
    ''' slot 2.
    ''' </summary>
    Public Delegate Function UserFunction(ByRef Params() As Double) As Double
    ''' <summary>
    ''' Parallel arrays indexed from 1: a user function's slot is FunctionId - UserDef + 1, and slot
    ''' 0 is left empty.
    ''' </summary>
    Private UserFunctions() As UserFunction
    Private UserFuncParams() As Integer

    ''' <summary>
    ''' Holds the array passed to New (the same array object), so assignments made by SorFeld land
    ''' in the caller's array; Reset(Startup) replaces it with a new one.
    ''' </summary>
    Private aMemory() As Double
    ''' <summary>
    ''' True for slots given a value by Reset(Startup) or by an assignment; reads of false slots are
    ''' listed in cWarnMemRead.
    ''' </summary>
    Private aMemInit() As Boolean
    ''' <summary>
    ''' Highest valid slot index; -1 when there is no memory, which makes every # reference out of
    ''' range.
    ''' </summary>
    Private iMemMax As Integer = -1
    Private iMemUndef As Integer = -1

    Private sParseText As String = ""
    Private sErrorText As String = ""
    Private sParseError As String = ""
    ''' <summary>
    ''' Nothing after evaluating text that is empty once spaces and tabs are removed.
    ''' </summary>
    Private dResult As Double?
    Private bCompleted As Boolean
    Private bDegrees As Boolean = True

    Private bMemWritten As Boolean = False
    Private bMemChanged As Boolean = False
    Private iMemChanged As Integer = -1
    Private bMemRead As Boolean = False
    Private cMemRead As New Collection
    Private bWarnMemRead As Boolean = False
    Private cWarnMemRead As New Collection

    ''' <summary>
    ''' Current character and its 1-based position in sParseText; the position is 0 before the first
    ''' Leptet and exceeds Len(sParseText) at the end.
    ''' </summary>
    Private cAChr As Char = Chr(0)
    Private iParsePtr As Integer = 0

    ''' <summary>
    ''' bUCCompat is cleared when a slot index is written as #[expr] or ##n; bUCWordCompat is
    ''' cleared by any operator, square bracket or function name.
    ''' </summary>
    Private bUCCompat As Boolean = True
    Private bUCWordCompat As Boolean = True
#End Region

#Region "Reset functions"
    ''' <summary>
    ''' Clears per-evaluation results and flags, and returns Degrees to True; memory contents and
    ''' registered user functions are kept.
    ''' </summary>
    Private Sub ResetRest()
        sParseText = ""
        sErrorText = ""
        sParseError = ""
        dResult = Nothing
        bCompleted = False
        bDegrees = True

        cAChr = Chr(0)
        iParsePtr = 0

        bMemWritten = False
        bMemChanged = False
        iMemChanged = -1
        bMemRead = False
        cMemRead.Clear()
        bWarnMemRead = False
        cWarnMemRead.Clear()
        bUCCompat = True
        bUCWordCompat = True
    End Sub

    ''' <summary>
    ''' Keeps the current array but sets every slot to 0 and marks it uninitialised, so on
    ''' construction the caller's values are cleared.
    ''' </summary>
    Public Sub Reset()
        Dim i As Integer
        If (aMemory Is Nothing) Then
            iMemMax = -1
        Else
            iMemMax = UBound(aMemory)
            ReDim aMemInit(iMemMax)
            For i = 0 To iMemMax
                aMemory(i) = 0
                aMemInit(i) = False
            Next
        End If
        ResetRest()
    End Sub

    ''' <summary>
    ''' Allocates a new array from Startup (which must not be Nothing for UBound), so the evaluator
    ''' no longer shares the array given to New; every slot is marked initialised.
    ''' </summary>
    Public Sub Reset(ByVal Startup() As Double)
        Dim i As Integer
        iMemMax = UBound(Startup)
        ReDim aMemory(iMemMax)
        ReDim aMemInit(iMemMax)
        For i = 0 To iMemMax
            aMemory(i) = Startup(i)
            aMemInit(i) = True
        Next
        ResetRest()
    End Sub

    Public Sub New(ByRef MemArray() As Double)
        aMemory = MemArray
        Reset()
    End Sub
#End Region
#Region "UserFunctions"
    ''' <summary>
    ''' Case-insensitive lookup by position in sFN, for example "sqrt" becomes "SQRT" at position
    ''' 15, which is FunctionId.Sqrt.
    ''' </summary>
    Private Function GetFunctionEval(ByVal Name As String) As FunctionId
        Dim fn As FunctionId = FunctionId.UnDef
        Dim sTemp As String = Name.ToUpper
        Dim sFunc As String
        For Each sFunc In sFN
            fn += 1
            If sTemp = sFunc Then
                Return fn
            End If
        Next
        Return FunctionId.UnDef
    End Function

    ''' <summary>
    ''' A built-in name returns without change. A new name is appended to sFN and grows both arrays,
    ''' so the first addition sizes them to two entries and fills slot 1. An existing user name
    ''' reuses its slot, for example re-adding "foo" after "FOO" gives fn 20, iCnt 1, and replaces
    ''' the delegate and parameter count. Fuggveny parses 0, 1 or 2 bracketed parameters according
    ''' to ParamCnt.
    ''' </summary>
    Public Sub AddFunction(ByVal Name As String, ByVal FuncAddr As UserFunction, ByVal ParamCnt As Integer)
        Dim fn As FunctionId = GetFunctionEval(Name)
        If (fn < FunctionId.UserDef And fn <> FunctionId.UnDef) Then Return
        Dim iCnt As Integer
        If (fn = FunctionId.UnDef) Then
            Dim iMax As Integer = UBound(sFN) + 1
            ReDim Preserve sFN(iMax)
            sFN(iMax) = Name.ToUpper
            If UserFunctions Is Nothing Then
                iCnt = 1
            Else
                iCnt = UBound(UserFunctions) + 1
            End If
            ReDim Preserve UserFunctions(iCnt)
            ReDim Preserve UserFuncParams(iCnt)
        Else
            iCnt = fn - FunctionId.UserDef + 1
        End If
        UserFunctions(iCnt) = FuncAddr
        UserFuncParams(iCnt) = ParamCnt
    End Sub

    Public Function GetFunctionType(ByVal Name As String) As eFNType
        Dim fn As FunctionId = GetFunctionEval(Name)
        If fn = FunctionId.UnDef Then Return eFNType.UnDef
        Return If(fn < FunctionId.UserDef, eFNType.Internal, eFNType.UserDef)
    End Function

#End Region

#Region "Evaluate expression"
    ''' <summary>
    ''' Clears per-run flags but not Degrees or memory. Because commas become dots, "1,5" reads as
    ''' 1.5, and parameters are separated by ';' instead. Returns False on any parse or evaluation
    ''' error and mirrors the outcome in Completed.
    ''' </summary>
    Public Function Evaluate(ByVal sLine As String) As Boolean
        Dim bResult As Boolean = True
        bMemWritten = False
        bMemChanged = False
        iMemChanged = -1
        bMemRead = False
        cMemRead.Clear()
        bWarnMemRead = False
        cWarnMemRead.Clear()
        sErrorText = ""
        sParseError = ""
        bUCCompat = True
        bUCWordCompat = True
        sParseText = sLine.ToUpper
        sParseText = sParseText.Replace(" ", "")
        sParseText = sParseText.Replace(",", ".")
        sParseText = sParseText.Replace(vbTab, "")
        ' The caret string puts '^' under position iParsePtr using Space(iParsePtr - 1). Codes
        ' raised after the offending token has already been consumed use iParsePtr - 2 to point
        ' one character back.
        If sParseText <> "" Then
            Try
                bResult = SorFeld()
            Catch ex As cEvalException When ex.Code = eEvalError.General
                sErrorText = ex.Code.ToString & ": " & ex.Message
                sParseError = Space(iParsePtr - 1) & "^"
                bResult = False
            Catch ex As cEvalException When ex.Code = eEvalError.SyntaxError
                sErrorText = "Syntax error"
                sParseError = Space(iParsePtr - 1) & "^"
                bResult = False
            Catch ex As cEvalException When ex.Code = eEvalError.IndexOutOfRange
                sErrorText = "Index (" & ex.dParam.ToString & ") out of range"
                sParseError = Space(iParsePtr - 2) & "^"
                bResult = False
            Catch ex As cEvalException When ex.Code = eEvalError.ParentExpected
                sErrorText = "']' expected"
                sParseError = Space(iParsePtr - 1) & "^"
                bResult = False
            Catch ex As cEvalException When ex.Code = eEvalError.SemicolonExpected
                sErrorText = "';' expected"
                sParseError = Space(iParsePtr - 1) & "^"
                bResult = False
            Catch ex As cEvalException When ex.Code = eEvalError.UndefinedFuncOrConst
                sErrorText = "Undefined function or constant"
                sParseError = Space(iParsePtr - 2) & "^"
                bResult = False
            Catch ex As cEvalException When ex.Code = eEvalError.DivisionByZero
                sErrorText = "Division by zero"
                sParseError = Space(iParsePtr - 2) & "^"
                bResult = False
            Catch ex As cEvalException When ex.Code = eEvalError.ParameterExpected
                sErrorText = "Parameter(s) expected"
                sParseError = Space(iParsePtr - 2) & "^"
                bResult = False
            Catch ex As Exception
                sErrorText = ex.Message
                bResult = False
            End Try
        Else
            dResult = Nothing
        End If
        bCompleted = bResult
        Return bResult
    End Function

    ''' <summary>
    ''' Code holds an eEvalError value and dParam the offending index for IndexOutOfRange; the
    ''' code-only constructors set the message to "User code n".
    ''' </summary>
    Private Class cEvalException
        Inherits Exception
        Public Property Code As Integer = -1
        Public Property StartPos As Integer
        Public Property dParam As Double
        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
        Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
                    ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
        Public Sub New(ByVal newcode As Integer, ByVal message As String)
            MyBase.New(message)
            Code = newcode
        End Sub
        Public Sub New(ByVal newcode As Integer)
            MyBase.New("User code " & newcode.ToString)
            Code = newcode
            dParam = 0.0
        End Sub
        Public Sub New(ByVal newcode As Integer, ByVal newparam As Double)
            MyBase.New("User code " & newcode.ToString)
            Code = newcode
            dParam = newparam
        End Sub
    End Class

    ''' <summary>
    ''' If the text contains '=' anywhere, it must start with a # reference followed directly by
    ''' '='; otherwise the whole text is one expression. Example "#3=2*#1": VarPtr yields 3, the
    ''' right side is evaluated, and slot 3 receives twice slot 1. Afterwards the cursor must be
    ''' past the end, otherwise a General error quotes the leftover character.
    ''' </summary>
    Private Function SorFeld() As Boolean
        Dim iEQpos As Integer
        Dim ipOut As Integer = iMemUndef
        iEQpos = InStr(sParseText, "=")
        iParsePtr = 0
        Leptet()
        If iEQpos > 0 Then
            If cAChr = "#" Then
                ipOut = VarPtr()
                If (ipOut >= 0 And ipOut <= iMemMax) Then
                    If cAChr = "=" Then
                        Leptet()
                        ' bUCCompat is forced True so the right side is judged on its own.
                        ' bUCWordCompat then takes that right-side result, and bUCCompat stays
                        ' True only if both the target and the right side used plain indices.
                        Dim isOldCompat As Boolean = bUCCompat
                        bUCCompat = True
                        dResult = Kifejezes()
                        bMemWritten = True
                        ' Compared before the overwrite, so IsMemChanged is False when the same
                        ' value is stored again.
                        bMemChanged = (aMemory(ipOut) <> dResult)
                        iMemChanged = ipOut
                        aMemory(ipOut) = CDbl(dResult)
                        aMemInit(ipOut) = True
                        bUCWordCompat = bUCCompat
                        bUCCompat = bUCCompat And isOldCompat
                    Else
                        Throw New cEvalException(eEvalError.SyntaxError)
                    End If
                Else
                    Throw New cEvalException(eEvalError.IndexOutOfRange, ipOut)
                End If
            Else
                Throw New cEvalException(eEvalError.SyntaxError)
            End If
        Else
            dResult = Kifejezes()
        End If
        ' Leptet leaves iParsePtr at Len + 1 once the text is consumed, so "2]" stops with the
        ' pointer at 2 and is rejected here.
        If iParsePtr <= Len(sParseText) Then
            Throw New cEvalException(eEvalError.General, "End of line expected '" & cAChr & "'")
        End If
        Return True
    End Function

    ''' <summary>
    ''' Lowest precedence, left-associative: "8-3-2" is computed as (8-3)-2 = 3.
    ''' </summary>
    Private Function Kifejezes() As Double
        Dim dTemp As Double, op As Char
        Dim dResult As Double = Tag()
        op = cAChr
        Do While (op = "+") Or (op = "-")
            bUCWordCompat = False
            Leptet()
            dTemp = Tag()
            If op = "+" Then
                dResult += dTemp
            Else
                dResult -= dTemp
            End If
            op = cAChr
        Loop
        Return dResult
    End Function

    ''' <summary>
    ''' Left-associative *, / and %. A zero divisor raises DivisionByZero instead of yielding
    ''' infinity or NaN. % is VB Mod on doubles, so 7.5%2 gives 1.5.
    ''' </summary>
    Private Function Tag() As Double
        Dim dTemp As Double, op As Char
        Dim dResult As Double = Hatvany()
        op = cAChr
        Do While (op = "*") Or (op = "/") Or (op = "%")
            bUCWordCompat = False
            Leptet()
            dTemp = Hatvany()
            If op = "*" Then
                dResult *= dTemp
            ElseIf (op = "/") Then
                If dTemp = 0.0 Then Throw New cEvalException(eEvalError.DivisionByZero)
                dResult /= dTemp
            Else
                If dTemp = 0.0 Then Throw New cEvalException(eEvalError.DivisionByZero)
                dResult = dResult Mod dTemp
            End If
            op = cAChr
        Loop
        Return dResult
    End Function

    ''' <summary>
    ''' ^ is applied left to right, so "2^3^2" gives (2^3)^2 = 64. Because the sign belongs to the
    ''' operand, "-2^2" gives (-2)^2 = 4.
    ''' </summary>
    Private Function Hatvany() As Double
        Dim dTemp As Double, op As Char
        Dim dResult As Double = Tenyezo()
        op = cAChr
        Do While (op = "^")
            bUCWordCompat = False
            Leptet()
            dTemp = Tenyezo()
            dResult = dResult ^ dTemp
            op = cAChr
        Loop
        Return dResult
    End Function

    ''' <summary>
    ''' Accepts at most one leading sign and applies it by multiplying the operand by -1. A second
    ''' sign, as in "--2", reaches the final branch and is a syntax error.
    ''' </summary>
    Private Function Tenyezo() As Double
        Dim dResult As Double = 1.0
        Dim i As Integer
        Dim d As Double
        If cAChr = "-" Then
            dResult = -1.0
            Leptet()
        ElseIf cAChr = "+" Then
            Leptet()
        End If
        If (cAChr = "[") Then
            bUCWordCompat = False
            Leptet()
            d = Kifejezes()
            If cAChr <> "]" Then Throw New cEvalException(eEvalError.ParentExpected)
            Leptet()
        ElseIf (cAChr >= "A") And (cAChr <= "Z") Then
            bUCWordCompat = False
            d = Fuggveny()
        ElseIf (cAChr = "#") Then
            i = VarPtr()
            If i >= 0 And i <= iMemMax Then
                d = aMemory(i)
                bMemRead = True
                ' Keyed by the index string, so each slot is listed once with the value from its
                ' first read in this evaluation.
                If Not cMemRead.Contains(i.ToString) Then cMemRead.Add(New TMemRead With {.Index = i, .Value = aMemory(i)}, i.ToString)
                If Not aMemInit(i) Then
                    bWarnMemRead = True
                    If Not cWarnMemRead.Contains(i.ToString) Then cWarnMemRead.Add(New TMemRead With {.Index = i, .Value = aMemory(i)}, i.ToString)
                End If
            Else
                Throw New cEvalException(eEvalError.IndexOutOfRange, i)
            End If
        ElseIf InStr("0123456789.", cAChr) > 0 Then
            d = SzamBe()
        Else
            Throw New cEvalException(eEvalError.SyntaxError)
        End If

        Return dResult * d
    End Function
#End Region
#Region "Functions"
    ''' <summary>
    ''' Nevek reads the name, then built-ins are parsed by arity: MIN, MAX, POW and RND require
    ''' [a;b], PI and E take no brackets, and all others require [a]. A name that is not found
    ''' raises UndefinedFuncOrConst with the caret placed one character back.
    ''' </summary>
    Private Function Fuggveny() As Double
        Dim bIsless As Boolean = True
        Dim FN As FunctionId
        Dim dP1 As Double, dP2 As Double = 0.0
        Dim dResult As Double = 0.0
        FN = Nevek()
        If FN < FunctionId.UserDef Then
            Select Case FN
                Case FunctionId.UnDef
                    Throw New cEvalException(eEvalError.UndefinedFuncOrConst)
                Case FunctionId.min, FunctionId.max, FunctionId.pow, FunctionId.rnd
                    If cAChr = "[" Then
                        Leptet()
                        dP1 = Kifejezes()
                        If cAChr = ";" Then
                            Leptet()
                            dP2 = Kifejezes()
                            If cAChr = "]" Then
                                Leptet()
                                bIsless = False
                            Else
                                Throw New cEvalException(eEvalError.ParentExpected)
                            End If
                        Else
                            Throw New cEvalException(eEvalError.SemicolonExpected)
                        End If
                    Else
                        Throw New cEvalException(eEvalError.ParameterExpected)
                    End If
                ' Nothing follows the name here, so a bracket after PI is left for the caller and
                ' ends up rejected as unexpected text.
                Case FunctionId.Pi, FunctionId.Euler
                    bIsless = False
                Case FunctionId.acos, FunctionId.asin, FunctionId.atan, FunctionId.cosh, FunctionId.sin, FunctionId.sinh, FunctionId.tan, FunctionId.tanh
                    If cAChr = "[" Then
                        Leptet()
                        dP1 = Kifejezes()
                        If cAChr = "]" Then
                            Leptet()
                            bIsless = False
                            ' In degree mode the argument of SIN and TAN is scaled by π/180, e.g.
                            ' SIN[90] receives 1.5708 (π/2); ACOS, ASIN and ATAN take their ratio
                            ' unscaled and their result is converted to degrees. The hyperbolic
                            ' functions take their argument unscaled.
                            If bDegrees AndAlso (FN = FunctionId.sin OrElse FN = FunctionId.tan) Then dP1 = dP1 * (Math.PI / 180)
                        Else
                            Throw New cEvalException(eEvalError.ParentExpected)
                        End If
                    Else
                        Throw New cEvalException(eEvalError.ParameterExpected)
                    End If
                Case Else
                    If cAChr = "[" Then
                        Leptet()
                        dP1 = Kifejezes()
                        If cAChr = "]" Then
                            Leptet()
                            bIsless = False
                        Else
                            Throw New cEvalException(eEvalError.ParentExpected)
                        End If
                    Else
                        Throw New cEvalException(eEvalError.ParameterExpected)
                    End If
            End Select

            If Not bIsless Then
                Select Case FN
                    Case FunctionId.abs
                        dResult = Math.Abs(dP1)
                    Case FunctionId.acos
                        ' In degree mode the radian result is scaled by 180/π, so ACOS[0] returns
                        ' 90.
                        dResult = Math.Acos(dP1) * If(bDegrees, 180 / Math.PI, 1)
                    Case FunctionId.asin
                        dResult = Math.Asin(dP1) * If(bDegrees, 180 / Math.PI, 1)
                    Case FunctionId.atan
                        dResult = Math.Atan(dP1) * If(bDegrees, 180 / Math.PI, 1)
                    Case FunctionId.cosh
                        dResult = Math.Cosh(dP1)
                    Case FunctionId.exp
                        dResult = Math.Exp(dP1)
                    Case FunctionId.floor
                        dResult = Math.Floor(dP1)
                    Case FunctionId.log
                        dResult = Math.Log(dP1)
                    Case FunctionId.Log10
                        dResult = Math.Log10(dP1)
                    Case FunctionId.min
                        dResult = Math.Min(dP1, dP2)
                    Case FunctionId.max
                        dResult = Math.Max(dP1, dP2)
                    Case FunctionId.pow
                        dResult = dP1 ^ dP2
                    Case FunctionId.rnd
                        ' Rounds dP1 to CInt(dP2) decimals using Math.Round's default half-to-even
                        ' rule, so RND[2.5;0] gives 2 and RND[3.14159;2] gives 3.14.
                        dResult = System.Math.Round(dP1, CInt(dP2))
                    Case FunctionId.sin
                        dResult = Math.Sin(dP1)
                    Case FunctionId.sinh
                        dResult = Math.Sinh(dP1)
                    Case FunctionId.Sqrt
                        dResult = Math.Sqrt(dP1)
                    Case FunctionId.tan
                        dResult = Math.Tan(dP1)
                    Case FunctionId.tanh
                        dResult = Math.Tanh(dP1)
                    Case FunctionId.Pi
                        dResult = Math.PI
                    Case FunctionId.Euler
                        dResult = Math.E
                End Select
            End If
        Else
            ' The slot index mirrors AddFunction's numbering; parameters sit in aParams(1) and
            ' aParams(2), while slots 0 and 3 stay 0.
            Dim iFunc As Integer = FN - FunctionId.UserDef + 1
            Dim aParams(3) As Double
            Dim uf As UserFunction = UserFunctions(iFunc)
            Select Case UserFuncParams(iFunc)
                Case 0 '() No param
                    bIsless = False
                Case 1 '[p1] One param
                    If cAChr = "[" Then
                        Leptet()
                        aParams(1) = Kifejezes()
                        If cAChr = "]" Then
                            Leptet()
                            bIsless = False
                        Else
                            Throw New cEvalException(eEvalError.ParentExpected)
                        End If
                    Else
                        Throw New cEvalException(eEvalError.ParameterExpected)
                    End If
                Case 2 '[p1;p2] Two param
                    If cAChr = "[" Then
                        Leptet()
                        aParams(1) = Kifejezes()
                        If cAChr = ";" Then
                            Leptet()
                            aParams(2) = Kifejezes()
                            If cAChr = "]" Then
                                Leptet()
                                bIsless = False
                            Else
                                Throw New cEvalException(eEvalError.ParentExpected)
                            End If
                        Else
                            Throw New cEvalException(eEvalError.SemicolonExpected)
                        End If
                    Else
                        Throw New cEvalException(eEvalError.ParameterExpected)
                    End If
                Case 3
            End Select
            If Not bIsless Then
                dResult = uf(aParams)
            End If
        End If
        Return dResult
    End Function
#End Region

#Region "Numeric entry"

    ''' <summary>
    ''' Collects digits and dots, then an optional E exponent with one sign and more digits, and
    ''' converts with Val. Val always uses '.' as the decimal point and stops at the first character
    ''' it cannot use, so "2E-3" gives 0.002 and "1.2.3" gives 1.2.
    ''' </summary>
    Private Function SzamBe() As Double
        Dim sTemp As String = ""
        Do While (InStr("0123456789.", cAChr) > 0)
            sTemp = sTemp & cAChr
            Leptet()
        Loop
        If (cAChr = "E") Then
            sTemp = sTemp & cAChr
            Leptet()
            If InStr("+-", cAChr) > 0 Then
                sTemp = sTemp & cAChr
                Leptet()
            End If
            Do While (InStr("0123456789", cAChr) > 0)
                sTemp = sTemp & cAChr
                Leptet()
            Loop
        End If
        Return Val(sTemp)
    End Function

    ''' <summary>
    ''' Reads digits only, so the returned index is never negative; if no digit is present,
    ''' SyntaxError is raised.
    ''' </summary>
    Private Function SzamBeInt() As Integer
        Dim iTemp As Integer = 0
        Dim sTemp As String = ""
        Do While (InStr("0123456789", cAChr) > 0)
            sTemp = sTemp & cAChr
            Leptet()
        Loop
        iTemp = CInt(Val(sTemp))
        If sTemp = "" Then Throw New cEvalException(eEvalError.SyntaxError)
        Return iTemp
    End Function
#End Region

    ''' <summary>
    ''' Called with cAChr on '#'. Three forms are accepted: #n is a literal index; #[expr] is a
    ''' computed index rounded by CInt, so #[1.5+1] refers to slot 2 by half-to-even rounding; ##n
    ''' reads slot n and uses its value as the index, recording that read, so with slot 4 holding 7,
    ''' ##4 refers to slot 7. Every result is checked against 0..iMemMax.
    ''' </summary>
    Private Function VarPtr() As Integer
        Dim i As Integer = iMemUndef
        Leptet()
        If (cAChr = "[") Then
            bUCCompat = False
            Leptet()
            i = CInt(Kifejezes())
            If (cAChr = "]") Then
                Leptet()
                If (i >= 0 And i <= iMemMax) Then
                    Return i
                Else
                    Throw New cEvalException(eEvalError.IndexOutOfRange, i)
                End If
            Else
                Throw New cEvalException(eEvalError.ParentExpected)
            End If
        ElseIf (cAChr = "#") Then
            bUCCompat = False
            i = VarPtr()
            If i >= 0 And i <= iMemMax Then
                bMemRead = True
                If Not cMemRead.Contains(i.ToString) Then cMemRead.Add(New TMemRead With {.Index = i, .Value = aMemory(i)}, i.ToString)
                If Not aMemInit(i) Then
                    bWarnMemRead = True
                    If Not cWarnMemRead.Contains(i.ToString) Then cWarnMemRead.Add(New TMemRead With {.Index = i, .Value = aMemory(i)}, i.ToString)
                End If
                i = CInt(aMemory(i))
            Else
                i = iMemUndef
                Throw New cEvalException(eEvalError.IndexOutOfRange, i)
            End If
        Else
            i = SzamBeInt()
        End If
        If (i >= 0 And i <= iMemMax) Then
            Return i
        Else
            Throw New cEvalException(eEvalError.IndexOutOfRange, i)
        End If
    End Function

    ''' <summary>
    ''' Moves one character forward. A '(' starts a comment that is skipped up to the next ')'
    ''' without nesting, and then the cursor moves again, so "2(HALF)*3" evaluates to 6. The
    ''' recursive call also skips back-to-back comments, and an unclosed '(' skips to the end of the
    ''' text.
    ''' </summary>
    Private Sub Leptet()
        iParsePtr += 1
        cAChr = CChar(Mid(sParseText, iParsePtr, 1))
        If cAChr = "(" Then
            Do While (cAChr <> ")") And (iParsePtr <= Len(sParseText))
                iParsePtr += 1
                cAChr = CChar(Mid(sParseText, iParsePtr, 1))
            Loop
            Leptet()
        End If
    End Sub

    ''' <summary>
    ''' Letters and digits both continue a name, so "LOG10" is read as one word; the position lookup
    ''' is the same as in GetFunctionEval.
    ''' </summary>
    Private Function Nevek() As FunctionId
        Dim fn As FunctionId = FunctionId.UnDef
        Dim sTemp As String = ""
        Do While (cAChr >= "A" And cAChr <= "Z") Or (cAChr >= "0" And cAChr <= "9")
            sTemp = sTemp & cAChr
            Leptet()
        Loop
        For Each sFunc As String In sFN
            fn += 1
            If sTemp = sFunc Then Return fn
        Next
        Return FunctionId.UnDef
    End Function

#Region "Return error information"
    Public ReadOnly Property ParseText() As String
        Get
            Return sParseText
        End Get
    End Property

    ''' <summary>
    ''' After a failed Evaluate, holds the position where parsing stopped, which is the basis of
    ''' ParseError.
    ''' </summary>
    Public ReadOnly Property ParsePtr() As Integer
        Get
            Return iParsePtr
        End Get
    End Property

    Public ReadOnly Property ErrorText() As String
        Get
            Return sErrorText
        End Get
    End Property

    Public ReadOnly Property ParseError() As String
        Get
            Return sParseError
        End Get
    End Property
#End Region

#Region "Inspection functions"
    ''' <summary>
    ''' The setter lets the caller overwrite the value; the next Evaluate replaces it again.
    ''' </summary>
    Public Property Result() As Double?
        Get
            Return dResult
        End Get
        Set(ByVal value As Double?)
            dResult = value
        End Set
    End Property

    Public ReadOnly Property Completed() As Boolean
        Get
            Return bCompleted
        End Get
    End Property

    Public Property Degrees() As Boolean
        Get
            Return bDegrees
        End Get
        Set(ByVal value As Boolean)
            bDegrees = value
        End Set
    End Property

    Public ReadOnly Property IsMemWritten() As Boolean
        Get
            Return bMemWritten
        End Get
    End Property

    Public ReadOnly Property IsMemChanged() As Boolean
        Get
            Return bMemChanged
        End Get
    End Property

    Public ReadOnly Property MemChanged() As Integer
        Get
            Return iMemChanged
        End Get
    End Property

    Public ReadOnly Property IsMemRead() As Boolean
        Get
            Return bMemRead
        End Get
    End Property

    ''' <summary>
    ''' Returns the live collection, which the next Evaluate clears, so callers who need it later
    ''' must copy the entries.
    ''' </summary>
    Public ReadOnly Property MemRead() As Collection
        Get
            Return cMemRead
        End Get
    End Property

    Public ReadOnly Property IsMemReadWarning() As Boolean
        Get
            Return bWarnMemRead
        End Get
    End Property

    Public ReadOnly Property MemReadWarning() As Collection
        Get
            Return cWarnMemRead
        End Get
    End Property

    ''' <summary>
    ''' True unless a slot index was given as #[expr] or ##n; for an assignment it covers both the
    ''' target and the right side.
    ''' </summary>
    Public ReadOnly Property UCCNCCompatible() As Boolean
        Get
            Return bUCCompat
        End Get
    End Property

    ''' <summary>
    ''' True only when the expression contained no operator, square bracket or function name, for
    ''' example a bare number or #n; for an assignment it reflects the right side, as described in
    ''' SorFeld.
    ''' </summary>
    Public ReadOnly Property UCCNCWordCompatible() As Boolean
        Get
            Return bUCWordCompat
        End Get
    End Property
#End Region

End Class
