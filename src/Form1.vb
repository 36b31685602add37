' A calculator form that works on three stacked registers, X, Y and Z, each kept both as a Double
' and as display text. Digit keys build an entry string that shows in Z. Enter or a fraction key
' moves X up to Y and puts into X either the entry, parsed with fistd at the chosen fraction unit,
' or the last result. Operation keys combine xReg and yReg, store the result in zReg and show it
' in Z, mostly formatted by dtofis. The constructor and the Register and Unregister buttons
' compare a code in the registry with CParseRPN.DoKey of the device owner name, and switch the 7,
' 8 and 9 keys on or off to match.
Imports System.Math
Imports OpenNETCF.Win32

Public Class Form1

#Region "Variables"

    Private RegFlg As Boolean = False
    Dim n As Short

    ''' <summary>
    ''' Keypad entry buffer; every digit key appends to it and copies it into txtZ, and EnterPress
    ''' compares it with txtZ to tell a typed entry from a computed result.
    ''' </summary>
    Dim a As String
    ''' <summary>
    ''' Numeric stack registers behind txtX, txtY and txtZ; each operation updates a register
    ''' together with its text box so the two stay in step.
    ''' </summary>
    Dim xReg As Double
    Dim yReg As Double
    Dim zReg As Double
    ''' <summary>
    ''' Memory slot: Mem1 keeps the X display text and Mem1a the X value as a string, stored by
    ''' Button2 and recalled by Button3 as a pair.
    ''' </summary>
    Dim Mem1 As String
    Dim Mem1a As String


#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        lblFWVer.Text = System.Environment.Version.ToString

        'Registration Section
        Dim UserReg As RegistryKey
        ' Opened here and closed later; the owner name itself is read from CurrentUser below.
        UserReg = Registry.LocalMachine.OpenSubKey("ControlPanel\Owner")
        If UserReg.ValueCount = 0 Then
        End If

        Dim Key As Byte(), RegKey As String

        'Get owner's name from Owner Ids settings
        Try
            Key = Registry.CurrentUser.OpenSubKey("ControlPanel\Owner").GetValue("Owner")
            ' Decodes the first 72 bytes as UTF-16, which is 36 characters, then strips trailing
            ' backslashes and spaces; the result is the name DoKey is computed from.
            Me.txtUserName.Text = Trim(System.Text.Encoding.Unicode.GetString(Key, 0, 72).TrimEnd("\"c))
        Catch
            MsgBox("Your device does not have an owner name. Please add an owner name using the Personal Settings Owner Information tool before registering.")
        End Try
        UserReg.Close()
        RegKey = "Code"

        'Check for registration if key exists
        Dim Reg As RegistryKey
        Dim parser As CParseRPN
        parser = New CParseRPN
        Try
            ' CreateSubKey opens the key or creates it empty, so a first run falls into the
            ' ValueCount = 0 branch below.
            Reg = Registry.LocalMachine.CreateSubKey("Software\\FICalc\\RegCode")
            If Reg.ValueCount > 0 Then
                ' The stored code must equal the code DoKey derives from the current owner name,
                ' so a code saved under another name counts as invalid.
                If parser.DoKey(txtUserName.Text) = Reg.GetValue(RegKey) Then
                    Try
                        Me.txtRegCode.Text = Reg.GetValue(RegKey)
                        Me.txtRegCode.Enabled = False
                        Me.lblRegStatus.Text = "Registered"
                        Me.btnRegister.Enabled = False
                        Me.btnUnregister.Enabled = True
                        'User is Registered
                        RegFlg = True
                        Me.lblPurchaseReg.Visible = False
                    Catch er As Exception
                        MsgBox(er.ToString)
                    End Try
                Else
                    Me.txtRegCode.Enabled = True
                    Me.lblRegStatus.Text = "Un-Registered"
                    Me.btnRegister.Enabled = True
                    Me.btnUnregister.Enabled = False
                    RegFlg = False
                    ' Unregistered mode disables the 7, 8 and 9 keys; the registered branch leaves
                    ' them as the designer set them.
                    Me.btn7.Enabled = False
                    Me.btn8.Enabled = False
                    Me.btn9.Enabled = False
                    Me.lblPurchaseReg.Visible = True
                    MsgBox("Invalid registration code" & vbCrLf & "for " & txtUserName.Text)

                End If
            Else
                Me.btnRegister.Enabled = True
                Me.btnUnregister.Enabled = False
                Me.txtRegCode.Enabled = True
                RegFlg = False
                Me.lblRegStatus.Text = "Un-Registered"
                Me.btn7.Enabled = False
                Me.btn8.Enabled = False
                Me.btn9.Enabled = False
                Me.lblPurchaseReg.Visible = True
                ' Switches to the fourth tab (index 3) so the user lands on the registration page.
                Me.TabControl1.SelectedIndex = 3
            End If
            Reg.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        'End of registration section
        txtY.TextAlign = HorizontalAlignment.Right
        txtX.TextAlign = HorizontalAlignment.Right
        txtZ.TextAlign = HorizontalAlignment.Right


    End Sub

#Region "Selection Change Events"
    Private Sub tabReg_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabReg.GotFocus

    End Sub
#End Region

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Application.Exit()
    End Sub

    Private Sub btn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click
        ' Digits are appended as text, not added as numbers; pressing 1, 2, 5 gives "125", which
        ' is parsed only when Enter, a fraction key or an operation uses it.
        a = a & "0"
        txtZ.Text = a
    End Sub

    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        a = a & "1"
        txtZ.Text = a
    End Sub

    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        a = a & "2"
        txtZ.Text = a
    End Sub

    Private Sub btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3.Click
        a = a & "3"
        txtZ.Text = a
    End Sub


    Private Sub btn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn4.Click
        a = a & "4"
        txtZ.Text = a
    End Sub

    Private Sub btn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn5.Click
        a = a & "5"
        txtZ.Text = a
    End Sub

    Private Sub btn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn6.Click
        a = a & "6"
        txtZ.Text = a
    End Sub


    Private Sub btn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn7.Click
        a = a & "7"
        txtZ.Text = a
    End Sub

    Private Sub btn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn8.Click
        a = a & "8"
        txtZ.Text = a
    End Sub


    Private Sub btn9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn9.Click
        a = a & "9"
        txtZ.Text = a
    End Sub

    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        ' Enter parses the entry with 16 as its fraction unit, the same as the 16ths key.
        EnterPress(16)


    End Sub

    Private Sub btnClr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClr.Click
        txtZ.Text = ""
        a = ""
    End Sub


    Private Sub btn2ths_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2ths.Click
        ' Each fraction key passes its denominator to EnterPress, which hands it to fistd when the
        ' entry is parsed.
        EnterPress(2)

    End Sub

    Private Sub btn4ths_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn4ths.Click

        EnterPress(4)
    End Sub

    Private Sub btn8ths_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn8ths.Click

        EnterPress(8)
    End Sub

    Private Sub btn16ths_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn16ths.Click
        EnterPress(16)

    End Sub

    Private Sub btn32nds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn32nds.Click
        EnterPress(32)


    End Sub
    ''' <summary>
    ''' Pushes the stack: X moves to Y, the new X is either parsed from the entry or taken from
    ''' zReg, and then the entry buffer and Z are cleared for the next number.
    ''' </summary>
    Private Sub EnterPress(ByVal den As Integer)
        txtY.Text = txtX.Text
        yReg = xReg
        ' Z showing the keypad entry is parsed with den as the fraction unit. Otherwise Z holds a
        ' result, so zReg is pushed instead of re-parsing the text.
        If txtZ.Text = a Then

            xReg = CDbl(fistd(txtZ.Text, den))
            txtX.Text = dtofis(Str(xReg))
        Else
            txtX.Text = dtofis(Str(zReg))
            xReg = zReg
        End If


        a = ""
        txtZ.Text = ""

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Mem1 = txtX.Text
        Mem1a = CStr(xReg)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        txtX.Text = Mem1
        xReg = CDbl(Mem1a)


    End Sub

    Private Sub btnPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus.Click
        ' If X is still empty, the pending entry in Z is parsed in sixteenths and becomes X, so "Y
        ' + entry" works without pressing Enter first.
        If txtX.Text = "" Then
            xReg = CDbl(fistd(txtZ.Text, 16))
            txtX.Text = dtofis(Str(xReg))
            a = ""
        End If
        ' The result goes to Z and zReg while X and Y stay unchanged, so the next Enter pushes
        ' this result into X.
        txtZ.Text = dtofis(Str(xReg + yReg))
        zReg = xReg + yReg


    End Sub

    Private Sub btnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus.Click
        If txtX.Text = "" Then
            xReg = CDbl(fistd(txtZ.Text, 16))
            txtX.Text = dtofis(Str(xReg))
            a = ""
        End If
        ' Y minus X, in stack order: with Y = 10 and X = 3 the result is 7.
        txtZ.Text = dtofis(Str(yReg - xReg))
        zReg = yReg - xReg


    End Sub

    Private Sub btnMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMult.Click
        If txtX.Text = "" Then
            xReg = CDbl(fistd(txtZ.Text, 16))
            txtX.Text = dtofis(Str(xReg))
            a = ""
        End If
        ' When either operand is below 1 and inch-only mode is off, the product is shown scaled by
        ' 144 with an "in^2" suffix; with X = 0.5 and Y = 2 it shows 144 in^2, while zReg keeps
        ' the unscaled 1.
        If (Abs(xReg) < 1.0 Or Abs(yReg) < 1.0) And Me.chkInOnly.Checked = False Then
            inchOnlyFlag = True
            txtZ.Text = dtofis(Str(xReg * yReg * 144.0)) & " in^2"
        Else
            txtZ.Text = dtofis(Str(xReg * yReg))

        End If
        zReg = xReg * yReg
        ' inchOnlyFlag ends up matching the check box whichever branch ran above.
        If chkInOnly.Checked = True Then
            inchOnlyFlag = True
        Else
            inchOnlyFlag = False
        End If


    End Sub

    Private Sub btnDiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiv.Click
        ' Refuses a zero divisor; the quotient is shown through Str without dtofis, and X is not
        ' first filled from a pending entry.
        If xReg = 0.0 Then
            MsgBox("X can not be 0")
        Else
            txtZ.Text = Str(yReg / xReg)
            zReg = yReg / xReg
        End If


    End Sub

    Private Sub btnDis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDis.Click
        ' Length of the hypotenuse with legs X and Y; X = 3 and Y = 4 give 5.
        txtZ.Text = dtofis(Str(Sqrt(xReg ^ 2.0 + yReg ^ 2.0)))
        zReg = Sqrt(xReg ^ 2.0 + yReg ^ 2.0)
    End Sub

    Private Sub btn00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn00.Click
        a = a & "00"
        txtZ.Text = a
    End Sub

    Private Sub btnSwap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwap.Click
        ' Swaps both numeric registers and both texts so display and values stay matched; Z and
        ' the entry are untouched.
        Dim s As String
        Dim t As Double
        t = xReg
        xReg = yReg
        yReg = t
        s = txtX.Text
        txtX.Text = txtY.Text
        txtY.Text = s


    End Sub


    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click

        Dim parser As CParseRPN = New CParseRPN
        Dim Reg As RegistryKey
        Dim RegKey As String
        RegKey = "Code"
        Try
            Reg = Registry.LocalMachine.CreateSubKey("Software\\FICalc\\RegCode")

            ' The typed code must match DoKey of the owner name and must not be "00000"; only then
            ' is it written as the Code value and the locked keys re-enabled.
            If parser.DoKey(txtUserName.Text) = Trim(txtRegCode.Text) And Trim(txtRegCode.Text) <> "00000" Then
                Try
                    Reg.SetValue(RegKey, (Trim(txtRegCode.Text)))
                    Me.txtRegCode.Enabled = False
                    Me.lblRegStatus.Text = "Registered"
                    Me.btnRegister.Enabled = False
                    Me.btnUnregister.Enabled = True
                    Me.btn7.Enabled = True
                    Me.btn8.Enabled = True
                    Me.btn9.Enabled = True
                    Me.lblPurchaseReg.Visible = False
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Invalid registration code")
            End If
        Catch er As Exception
            MsgBox(er.ToString)

        End Try
        Reg.Close()
    End Sub

    Private Sub btnUnregister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnregister.Click
        Dim RegKey As Integer
        Dim Reg As RegistryKey
        Dim Key As String
        Key = "Code"
        ' MsgBox returns 1 for OK and 2 for Cancel; only OK deletes the stored code.
        RegKey = MsgBox("Are you sure you want to remove your registration ?", MsgBoxStyle.OKCancel, "Please Confirm")
        If RegKey = 1 Then
            Try
                Reg = Registry.LocalMachine.CreateSubKey("Software\\FICalc\\RegCode")
                Reg.DeleteValue("Code")
                Me.btnUnregister.Enabled = False
                Me.btnRegister.Enabled = True
                Me.txtRegCode.Enabled = True

                Me.btn7.Enabled = False
                Me.btn8.Enabled = False
                Me.btn9.Enabled = False
                Me.lblRegStatus.Text = "Un-Registered"
                Me.lblPurchaseReg.Visible = True
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Reg.Close()
        Else
            Return
        End If

    End Sub

    Private Sub chkInOnly_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkInOnly.CheckStateChanged
        ' Changing the mode clears all registers, their texts, the entry and the memory, so values
        ' from one mode are never combined with the other.
        inchOnlyFlag = chkInOnly.Checked

        txtX.Text = ""
        txtY.Text = ""
        txtZ.Text = ""
        a = ""
        xReg = 0
        yReg = 0
        zReg = 0
        Mem1 = ""
        Mem1a = Nothing

    End Sub

    Private Sub btnNeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNeg.Click
        If a = "" Then
            ' An empty entry is given one space so Substring(0, 1) has a character to read;
            ' negating it then yields "- ".
            a = " "
        End If
        ' Toggles a leading minus: "-12" becomes "12" and "12" becomes "-12".
        If a.Substring(0, 1) = "-" Then
            a = a.Substring(1)
        ElseIf a.Substring(0, 1) <> "-" Then
            a = "-" & a
        End If
        txtZ.Text = a

    End Sub
End Class
