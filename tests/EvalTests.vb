''' <summary>The evaluator's rules, each group through Evaluate as the keyboard calls it.</summary>
Public Class EvalTests

    ''' <summary>
    ''' A new evaluator is built for every text, so no case can see an earlier case's result or
    ''' error. When a memory array is given, it is handed to Reset before Evaluate.
    ''' </summary>
    Private Shared Function Evaluated(ByVal Text As String, Optional ByVal Memory() As Double = Nothing) As cEval
        Dim Eval As New cEval(Nothing)
        If Memory IsNot Nothing Then Eval.Reset(Memory)
        Eval.Evaluate(Text)
        Return Eval
    End Function

    ''' <summary>
    ''' Each value is rounded to nine places and both sides are built as "text = value", so a
    ''' failing case names its input. "2*E", for example, is checked against 2·e rounded the same
    ''' way.
    ''' </summary>
    Private Shared Sub AssertValues(ByVal Cases() As (Text As String, Value As Double), Optional ByVal Memory() As Double = Nothing)
        For Each c In Cases
            Dim Eval As cEval = Evaluated(c.Text, Memory)
            Assert.True(Eval.Completed, c.Text & ": " & Eval.ErrorText)
            Assert.Equal(c.Text & " = " & c.Value, c.Text & " = " & Math.Round(Eval.Result.Value, 9))
        Next
    End Sub

    ''' <summary>
    ''' The error text and the caret line are joined with "|" into one string, so a mismatch in
    ''' either part shows up together with its input.
    ''' </summary>
    Private Shared Sub AssertErrors(ByVal Cases() As (Text As String, ErrorText As String, Caret As String), Optional ByVal Memory() As Double = Nothing)
        For Each c In Cases
            Dim Eval As cEval = Evaluated(c.Text, Memory)
            Assert.False(Eval.Completed, c.Text)
            Assert.Equal(c.Text & ": " & c.ErrorText & "|" & c.Caret, c.Text & ": " & Eval.ErrorText & "|" & Eval.ParseError)
        Next
    End Sub

    <Fact>
    Public Sub OperatorsFoldLeftByPrecedence()
        ' "2^3^2" = 64 shows that ^ folds left like the other operators: (2^3)^2 = 8^2. "-2^2" = 4
        ' shows the sign binds before the power. "-7%3" = -1 keeps the dividend's sign.
        AssertValues({("2+3*4", 14), ("10-4-3", 3), ("100/10/4", 2.5), ("7.5%2", 1.5), ("-7%3", -1), ("2*3^2", 18),
                      ("2^3^2", 64), ("-2^2", 4), ("2^-1", 0.5), ("+5-[1+2]", 2)})
        ' Only one sign may lead a number, so the second minus is the fault.
        AssertErrors({("--2", "Syntax error", " ^")})
    End Sub

    <Fact>
    Public Sub TextIsReadWithCommentsCommaDecimalsAndExponents()
        ' Parenthesised text counts as a comment, and "1+2(unclosed" still gives 3. "1,5" reads as
        ' 1.5, and square brackets both group terms and hold parameters.
        AssertValues({("(first)1 + (second)2", 3), ("1,5*2", 3), ("2E3", 2000), ("2e-1", 0.2), ("2*E", Math.Round(2 * Math.E, 9)),
                      ("sqrt[16]", 4), ("1+2(unclosed", 3)})
        ' Blank text completes without failing but leaves Result empty.
        Dim Blank As cEval = Evaluated(" ")
        Assert.True(Blank.Completed)
        Assert.Null(Blank.Result)
    End Sub

    <Fact>
    Public Sub MemoryIsReadDirectlyByExpressionAndIndirectly()
        Dim Memory() As Double = {3, 2, 4, 0, 6}
        ' With memory {3,2,4,0,6}, "#[2.5]" gives 4, the entry at index 2. "##1" reads #1 = 2 and
        ' then #2 = 4. "##0" reads #0 = 3 and then #3 = 0.
        AssertValues({("#1", 2), ("#[1+1]", 4), ("#[2.5]", 4), ("##1", 4), ("##0", 0)}, Memory)
        ' Index 12 lies past the five entries, and the caret sits under the index's last digit.
        AssertErrors({("1+#12", "Index (12) out of range", "    ^"), ("#", "Syntax error", " ^")}, Memory)
    End Sub

    <Fact>
    Public Sub ErrorsNameTheFaultAndPointAtIt()
        ' Each caret string is spaces up to the faulty position, so "  ^" under "1/0" marks the 0.
        AssertErrors({("1/0", "Division by zero", "  ^"), ("5%0", "Division by zero", "  ^"),
                      ("FOO+1", "Undefined function or constant", "  ^"), ("MIN[1]", "';' expected", "     ^"),
                      ("SQRT[4", "']' expected", "      ^"), ("SQRT", "Parameter(s) expected", "   ^"),
                      ("1]", "0: End of line expected ']'", " ^")})
    End Sub

    <Fact>
    Public Sub UserFunctionsTakeNoneOrOneParameter()
        Dim Eval As New cEval(Nothing)
        ' The last argument is the parameter count, and parameters are read from P(1) upward, as
        ' TWICE shows.
        Eval.AddFunction("K", Function(ByRef P() As Double) 4, 0)
        Eval.AddFunction("TWICE", Function(ByRef P() As Double) P(1) * 2, 1)
        Eval.AddFunction("SIN", Function(ByRef P() As Double) 99, 0)
        Assert.True(Eval.Evaluate("K+TWICE[3]+SIN[90]"))
        ' The 11 is 4 + 6 + SIN[90] = 1, so the added SIN does not replace the built-in sine.
        Assert.Equal(11.0, Eval.Result.Value, 9)
        Assert.False(Eval.Evaluate("TWICE"))
        Assert.Equal("Parameter(s) expected", Eval.ErrorText)
        ' Function names are looked up without regard to case: "twice" finds TWICE.
        Assert.Equal(cEval.eFNType.UserDef, Eval.GetFunctionType("twice"))
        Assert.Equal(cEval.eFNType.Internal, Eval.GetFunctionType("E"))
        Assert.Equal(cEval.eFNType.UnDef, Eval.GetFunctionType("Q"))
    End Sub

    <Fact>
    Public Sub AngleFunctionsTakeDegreesAndRndRoundsHalfToEven()
        ' RND[2.5;0] = 2 and RND[3.5;0] = 4 show halves rounding to even. RND[1.23456;1.6] = 1.23
        ' shows the places argument 1.6 acting as 2.
        AssertValues({("SIN[30]", 0.5), ("TAN[45]", 1), ("RND[2.5;0]", 2), ("RND[3.5;0]", 4), ("RND[1.23456;1.6]", 1.23),
                      ("ACOS[0.5]", 60), ("ASIN[1]", 90), ("ATAN[1]", 45), ("COSH[1]", Math.Round(Math.Cosh(1), 9))})
        ' The default evaluator reads angles in degrees (SIN[30] = 0.5 above). With Degrees off,
        ' SIN[PI/2] is 1 and ATAN[1] is π/4.
        Dim Radians As New cEval(Nothing) With {.Degrees = False}
        Radians.Evaluate("SIN[PI/2]")
        Assert.Equal(1.0, Radians.Result.Value, 9)
        Radians.Evaluate("ATAN[1]")
        Assert.Equal(Math.PI / 4, Radians.Result.Value, 9)
    End Sub

End Class
