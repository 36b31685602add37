''' <summary>
''' Drives Form1 through its keypad as a user would, checking the X, Y and Z boxes after each key.
''' Each test opens a fresh form through Start, which stores an owner name, clears any stored code
''' and resets inchOnlyFlag, so every test begins unregistered and in feet mode. Entries use the
''' FFIIXX form: feet, then two digits of inches, then two of numerator. The numerator's denominator
''' comes from the fraction key pressed, and from Enter as 16ths. Enter moves X up to Y and the new
''' value into X, and the operators combine Y with X and show the result in Z.
''' </summary>
Public Class CalcTests
    ''' <summary>Keys in an entry and presses Enter or the fraction key given.</summary>
    Private Shared Sub Push(ByVal form As Form1, ByVal entry As String, Optional ByVal unit As Button = Nothing)
        ' Only keys 0 to 6 are listed, so entry digits must stay in that range; 7 to 9 are
        ' disabled on an unregistered form and would fall outside this array.
        Dim keys As Button() = {form.btn0, form.btn1, form.btn2, form.btn3, form.btn4, form.btn5, form.btn6}
        ' Val turns each character into its key index, so "503" clicks btn5, btn0 and btn3.
        Click(form, entry.Select(Function(digit) keys(Val(digit))).ToArray())
        Click(form, If(unit, form.btnEnter))
    End Sub

    <Fact>
    Public Sub KeypadBuildsTheEntry()
        Using form = Start("Jane Doe", Nothing)
            Click(form, form.btn1, form.btn2, form.btn00, form.btn3, form.btn7)
            Assert.Equal("12003", form.txtZ.Text)
            Click(form, form.btnNeg)
            Assert.Equal("-12003", form.txtZ.Text)
            Click(form, form.btnNeg)
            Assert.Equal("12003", form.txtZ.Text)
            Click(form, form.btnClr, form.btn4)
            Assert.Equal("4", form.txtZ.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EnterAndFractionKeysPushTheEntry()
        Using form = Start("Jane Doe", Nothing)
            ' With the halves key, 50301 reads as 5 feet, 03 inches and 01 half, which shows as
            ' 5'- 3 1/2".
            Push(form, "50301", form.btn2ths)
            Assert.Equal(" 5'- 3 1/2""", form.txtX.Text)
            ' Enter reads the numerator as 16ths, so 20104 is 2 feet, 1 inch and 4/16, shown
            ' reduced to 1/4.
            Push(form, "20104")
            Assert.Equal(" 2'- 1 1/4""", form.txtX.Text)
            Assert.Equal(" 5'- 3 1/2""", form.txtY.Text)
            Assert.Equal("", form.txtZ.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OperatorsWorkOnYAndX()
        Using form = Start("Jane Doe", Nothing)
            ' Y holds 10 ft and X 3 ft. Each operator reads those two values rather than the last
            ' result, so Minus gives 7 and Plus then gives 13.
            Push(form, "100000")
            Push(form, "30000")
            Click(form, form.btnMinus)
            Assert.Equal(" 7'- 0""", form.txtZ.Text)
            Click(form, form.btnPlus)
            Assert.Equal(" 13'- 0""", form.txtZ.Text)
            Click(form, form.btnMult)
            Assert.Equal(" 30'- 0""", form.txtZ.Text)
            Click(form, form.btnDiv)
            ' Division shows the raw quotient from Str, not the feet-and-inch form.
            Assert.Equal(Str(10 / 3), form.txtZ.Text)
            Push(form, "40000")
            ' With Y now 3 ft and X 4 ft, btnDis gives the hypotenuse, sqrt(9 + 16) = 5 ft.
            Click(form, form.btnDis)
            Assert.Equal(" 5'- 0""", form.txtZ.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MultiplyingUnderAFootGivesSquareInches()
        Using form = Start("Jane Doe", Nothing)
            ' Y is 6 inches (0.5 ft) and X is 2 ft, so the product is 1 square foot, shown as 144
            ' square inches. After the next push both factors are at least a foot, and 2 × 1 shows
            ' as 2'- 0".
            Push(form, "600")
            Push(form, "20000")
            Click(form, form.btnMult)
            Assert.Equal(" 144"" in^2", form.txtZ.Text)
            Push(form, "10000")
            Assert.Equal(" 1'- 0""", form.txtX.Text)
            Click(form, form.btnMult)
            Assert.Equal(" 2'- 0""", form.txtZ.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OperatorTakesThePendingEntryWhenXIsEmpty()
        Using form = Start("Jane Doe", Nothing)
            ' There is no Enter here: Plus first turns the pending 30000 into X and, with Y empty,
            ' shows 0 + 3 ft in Z.
            Click(form, form.btn3, form.btn0, form.btn0, form.btn0, form.btn0, form.btnPlus)
            Assert.Equal(" 3'- 0""", form.txtX.Text)
            Assert.Equal(" 3'- 0""", form.txtZ.Text)
            ' A key pressed after an operator starts a new entry instead of appending to the
            ' result in txtZ.
            Click(form, form.btn1)
            Assert.Equal("1", form.txtZ.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DividingByZeroSaysSo()
        Using form = Start("Jane Doe", Nothing)
            Push(form, "30000")
            Push(form, "0")
            Assert.Equal({"X can not be 0"}, Answer(Sub() Click(form, form.btnDiv)))
            Assert.Equal("", form.txtZ.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EnterPushesTheResult()
        Using form = Start("Jane Doe", Nothing)
            Push(form, "100000")
            Push(form, "30000")
            ' Enter pushes the result: X takes Z's 7 ft and Y takes the old X of 3 ft.
            Click(form, form.btnMinus, form.btnEnter)
            Assert.Equal(" 7'- 0""", form.txtX.Text)
            Assert.Equal(" 3'- 0""", form.txtY.Text)
            Click(form, form.btnPlus)
            Assert.Equal(" 10'- 0""", form.txtZ.Text)
            ' Y of 3 ft over X of 7 ft is 0.42857 ft, or 5.142857 in. Since 0.142857 × 32 ≈ 4.57
            ' rounds to 5/32, Enter shows 5 5/32".
            Click(form, form.btnDiv, form.btnEnter)
            Assert.Equal(" 5 5/32""", form.txtX.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SwapAndMemory()
        Using form = Start("Jane Doe", Nothing)
            Push(form, "100000")
            Push(form, "30000")
            Click(form, form.btnSwap)
            Assert.Equal(" 10'- 0""", form.txtX.Text)
            Assert.Equal(" 3'- 0""", form.txtY.Text)
            ' Button2 stores X (10 ft) and Button3 recalls it into X without pushing, so Y keeps
            ' 10 ft and Plus gives 20.
            Click(form, form.Button2)
            Push(form, "20000")
            Click(form, form.Button3)
            Assert.Equal(" 10'- 0""", form.txtX.Text)
            Click(form, form.btnPlus)
            Assert.Equal(" 20'- 0""", form.txtZ.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InchesOnlyClearsAndWorksInInches()
        Using form = Start("Jane Doe", Nothing)
            Push(form, "30000")
            Push(form, "20000")
            Click(form, form.Button2, form.btn1)
            ' Switching to inches clears Y, X, the pending entry in Z, and the stored memory, as
            ' the empty recall below shows.
            form.chkInOnly.CheckState = CheckState.Checked
            Assert.Equal({"", "", ""}, {form.txtY.Text, form.txtX.Text, form.txtZ.Text})
            Click(form, form.Button3)
            Assert.Equal("", form.txtX.Text)
            ' In inch mode there are no feet digits: 304 with eighths is 3 inches and 4/8.
            Push(form, "304", form.btn8ths)
            Assert.Equal(" 3 1/2""", form.txtX.Text)
            Push(form, "1400")
            Click(form, form.btnPlus)
            Assert.Equal(" 17 1/2""", form.txtZ.Text)
        End Using
    End Sub
End Class
