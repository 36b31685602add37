Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub

    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabAbout As System.Windows.Forms.TabPage
    Friend WithEvents txtZ As System.Windows.Forms.TextBox
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents btnEnter As System.Windows.Forms.Button
    Friend WithEvents btnPlus As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn6 As System.Windows.Forms.Button
    Friend WithEvents btn9 As System.Windows.Forms.Button
    Friend WithEvents btn0 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn5 As System.Windows.Forms.Button
    Friend WithEvents btn8 As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents btn7 As System.Windows.Forms.Button
    Friend WithEvents btnDis As System.Windows.Forms.Button
    Friend WithEvents btnDiv As System.Windows.Forms.Button
    Friend WithEvents btnMult As System.Windows.Forms.Button
    Friend WithEvents btnMinus As System.Windows.Forms.Button
    Friend WithEvents btnClr As System.Windows.Forms.Button
    Friend WithEvents tabHelp As System.Windows.Forms.TabPage
    Friend WithEvents btn2ths As System.Windows.Forms.Button
    Friend WithEvents btn4ths As System.Windows.Forms.Button
    Friend WithEvents btn8ths As System.Windows.Forms.Button
    Friend WithEvents btn16ths As System.Windows.Forms.Button
    Friend WithEvents btn32nds As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btn00 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents btnSwap As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtRegCode As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnUnregister As System.Windows.Forms.Button
    Friend WithEvents lblRegStatus As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblPurchaseReg As System.Windows.Forms.Label
    Friend WithEvents lblFWVer As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chkInOnly As System.Windows.Forms.CheckBox
    Friend WithEvents lblver As System.Windows.Forms.Label
    Friend WithEvents btnNeg As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabCalc As System.Windows.Forms.TabPage
    Friend WithEvents tabReg As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabCalc = New System.Windows.Forms.TabPage
        Me.txtZ = New System.Windows.Forms.TextBox
        Me.txtX = New System.Windows.Forms.TextBox
        Me.txtY = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkInOnly = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btn00 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.btnSwap = New System.Windows.Forms.Button
        Me.btn32nds = New System.Windows.Forms.Button
        Me.btnNeg = New System.Windows.Forms.Button
        Me.btn2ths = New System.Windows.Forms.Button
        Me.btn4ths = New System.Windows.Forms.Button
        Me.btnDis = New System.Windows.Forms.Button
        Me.btnEnter = New System.Windows.Forms.Button
        Me.btn8ths = New System.Windows.Forms.Button
        Me.btnDiv = New System.Windows.Forms.Button
        Me.btnMult = New System.Windows.Forms.Button
        Me.btnMinus = New System.Windows.Forms.Button
        Me.btnPlus = New System.Windows.Forms.Button
        Me.btnClr = New System.Windows.Forms.Button
        Me.btn3 = New System.Windows.Forms.Button
        Me.btn6 = New System.Windows.Forms.Button
        Me.btn9 = New System.Windows.Forms.Button
        Me.btn0 = New System.Windows.Forms.Button
        Me.btn2 = New System.Windows.Forms.Button
        Me.btn5 = New System.Windows.Forms.Button
        Me.btn8 = New System.Windows.Forms.Button
        Me.btn16ths = New System.Windows.Forms.Button
        Me.btn1 = New System.Windows.Forms.Button
        Me.btn4 = New System.Windows.Forms.Button
        Me.btn7 = New System.Windows.Forms.Button
        Me.tabHelp = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabAbout = New System.Windows.Forms.TabPage
        Me.lblver = New System.Windows.Forms.Label
        Me.lblFWVer = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tabReg = New System.Windows.Forms.TabPage
        Me.lblPurchaseReg = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblRegStatus = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnUnregister = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnRegister = New System.Windows.Forms.Button
        Me.txtRegCode = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem2)
        Me.MenuItem1.Text = "File"
        Me.MenuItem2.Text = "Quit"
        Me.TabControl1.Controls.Add(Me.tabCalc)
        Me.TabControl1.Controls.Add(Me.TabAbout)
        Me.TabControl1.Controls.Add(Me.tabHelp)
        Me.TabControl1.Controls.Add(Me.tabReg)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 272)
        Me.tabCalc.Controls.Add(Me.Panel1)
        Me.tabCalc.Location = New System.Drawing.Point(4, 4)
        Me.tabCalc.Size = New System.Drawing.Size(232, 246)
        Me.tabCalc.Text = "Calc"
        Me.txtZ.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtZ.Location = New System.Drawing.Point(76, 82)
        Me.txtZ.Size = New System.Drawing.Size(152, 27)
        Me.txtZ.Text = ""
        Me.txtZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtX.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtX.Location = New System.Drawing.Point(76, 48)
        Me.txtX.Size = New System.Drawing.Size(152, 27)
        Me.txtX.Text = ""
        Me.txtX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtY.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtY.Location = New System.Drawing.Point(76, 21)
        Me.txtY.Size = New System.Drawing.Size(152, 27)
        Me.txtY.Text = ""
        Me.txtY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Panel1.BackColor = System.Drawing.Color.PowderBlue
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.chkInOnly)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.btn00)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.btnSwap)
        Me.Panel1.Controls.Add(Me.btn32nds)
        Me.Panel1.Controls.Add(Me.btnNeg)
        Me.Panel1.Controls.Add(Me.btn2ths)
        Me.Panel1.Controls.Add(Me.btn4ths)
        Me.Panel1.Controls.Add(Me.btnDis)
        Me.Panel1.Controls.Add(Me.btnEnter)
        Me.Panel1.Controls.Add(Me.btn8ths)
        Me.Panel1.Controls.Add(Me.btnDiv)
        Me.Panel1.Controls.Add(Me.btnMult)
        Me.Panel1.Controls.Add(Me.btnMinus)
        Me.Panel1.Controls.Add(Me.btnPlus)
        Me.Panel1.Controls.Add(Me.btnClr)
        Me.Panel1.Controls.Add(Me.btn3)
        Me.Panel1.Controls.Add(Me.btn6)
        Me.Panel1.Controls.Add(Me.btn9)
        Me.Panel1.Controls.Add(Me.btn0)
        Me.Panel1.Controls.Add(Me.btn2)
        Me.Panel1.Controls.Add(Me.btn5)
        Me.Panel1.Controls.Add(Me.btn8)
        Me.Panel1.Controls.Add(Me.btn16ths)
        Me.Panel1.Controls.Add(Me.btn1)
        Me.Panel1.Controls.Add(Me.btn4)
        Me.Panel1.Controls.Add(Me.btn7)
        Me.Panel1.Controls.Add(Me.txtZ)
        Me.Panel1.Controls.Add(Me.txtY)
        Me.Panel1.Controls.Add(Me.txtX)
        Me.Panel1.Size = New System.Drawing.Size(248, 248)
        Me.chkInOnly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.chkInOnly.Location = New System.Drawing.Point(141, 222)
        Me.chkInOnly.Size = New System.Drawing.Size(80, 16)
        Me.chkInOnly.Text = "InchesOnly"
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(10, 56)
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.Text = "X"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(9, 30)
        Me.Label1.Size = New System.Drawing.Size(58, 20)
        Me.Label1.Text = "Y"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(11, 89)
        Me.Label4.Size = New System.Drawing.Size(63, 20)
        Me.Label4.Text = "RESULT"
        Me.btn00.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular)
        Me.btn00.Location = New System.Drawing.Point(34, 191)
        Me.btn00.Size = New System.Drawing.Size(24, 24)
        Me.btn00.Text = "00"
        Me.Button3.Location = New System.Drawing.Point(170, 167)
        Me.Button3.Size = New System.Drawing.Size(51, 24)
        Me.Button3.Text = "X<M"
        Me.Button2.Location = New System.Drawing.Point(170, 143)
        Me.Button2.Size = New System.Drawing.Size(51, 24)
        Me.Button2.Text = "X>M"
        Me.btnSwap.Location = New System.Drawing.Point(170, 119)
        Me.btnSwap.Size = New System.Drawing.Size(51, 24)
        Me.btnSwap.Text = "X<>Y"
        Me.btn32nds.Location = New System.Drawing.Point(82, 119)
        Me.btn32nds.Size = New System.Drawing.Size(40, 24)
        Me.btn32nds.Text = "/32"
        Me.btnNeg.Location = New System.Drawing.Point(58, 191)
        Me.btnNeg.Size = New System.Drawing.Size(24, 24)
        Me.btnNeg.Text = "-"
        Me.btn2ths.Location = New System.Drawing.Point(82, 215)
        Me.btn2ths.Size = New System.Drawing.Size(40, 24)
        Me.btn2ths.Text = "/2"
        Me.btn4ths.Location = New System.Drawing.Point(82, 191)
        Me.btn4ths.Size = New System.Drawing.Size(40, 24)
        Me.btn4ths.Text = "/4"
        Me.btnDis.Location = New System.Drawing.Point(170, 191)
        Me.btnDis.Size = New System.Drawing.Size(51, 25)
        Me.btnDis.Text = "SLOPE"
        Me.btnEnter.Location = New System.Drawing.Point(34, 215)
        Me.btnEnter.Size = New System.Drawing.Size(48, 24)
        Me.btnEnter.Text = "Enter"
        Me.btn8ths.Location = New System.Drawing.Point(82, 167)
        Me.btn8ths.Size = New System.Drawing.Size(40, 24)
        Me.btn8ths.Text = "/8"
        Me.btnDiv.Location = New System.Drawing.Point(130, 191)
        Me.btnDiv.Size = New System.Drawing.Size(32, 24)
        Me.btnDiv.Text = "/"
        Me.btnMult.Location = New System.Drawing.Point(130, 167)
        Me.btnMult.Size = New System.Drawing.Size(32, 24)
        Me.btnMult.Text = "x"
        Me.btnMinus.Location = New System.Drawing.Point(130, 143)
        Me.btnMinus.Size = New System.Drawing.Size(32, 24)
        Me.btnMinus.Text = "-"
        Me.btnPlus.Location = New System.Drawing.Point(130, 119)
        Me.btnPlus.Size = New System.Drawing.Size(32, 24)
        Me.btnPlus.Text = "+"
        Me.btnClr.Location = New System.Drawing.Point(10, 215)
        Me.btnClr.Size = New System.Drawing.Size(24, 24)
        Me.btnClr.Text = "C"
        Me.btn3.Location = New System.Drawing.Point(58, 167)
        Me.btn3.Size = New System.Drawing.Size(24, 24)
        Me.btn3.Text = "3"
        Me.btn6.Location = New System.Drawing.Point(58, 143)
        Me.btn6.Size = New System.Drawing.Size(24, 24)
        Me.btn6.Text = "6"
        Me.btn9.Location = New System.Drawing.Point(58, 119)
        Me.btn9.Size = New System.Drawing.Size(24, 24)
        Me.btn9.Text = "9"
        Me.btn0.Location = New System.Drawing.Point(10, 191)
        Me.btn0.Size = New System.Drawing.Size(24, 24)
        Me.btn0.Text = "0"
        Me.btn2.Location = New System.Drawing.Point(34, 167)
        Me.btn2.Size = New System.Drawing.Size(24, 24)
        Me.btn2.Text = "2"
        Me.btn5.Location = New System.Drawing.Point(34, 143)
        Me.btn5.Size = New System.Drawing.Size(24, 24)
        Me.btn5.Text = "5"
        Me.btn8.Location = New System.Drawing.Point(34, 119)
        Me.btn8.Size = New System.Drawing.Size(24, 24)
        Me.btn8.Text = "8"
        Me.btn16ths.Location = New System.Drawing.Point(82, 143)
        Me.btn16ths.Size = New System.Drawing.Size(40, 24)
        Me.btn16ths.Text = "/16"
        Me.btn1.Location = New System.Drawing.Point(10, 167)
        Me.btn1.Size = New System.Drawing.Size(24, 24)
        Me.btn1.Text = "1"
        Me.btn4.Location = New System.Drawing.Point(10, 143)
        Me.btn4.Size = New System.Drawing.Size(24, 24)
        Me.btn4.Text = "4"
        Me.btn7.Location = New System.Drawing.Point(10, 119)
        Me.btn7.Size = New System.Drawing.Size(24, 24)
        Me.btn7.Text = "7"
        Me.tabHelp.Controls.Add(Me.Panel6)
        Me.tabHelp.Location = New System.Drawing.Point(4, 4)
        Me.tabHelp.Size = New System.Drawing.Size(232, 246)
        Me.tabHelp.Text = "Help"
        Me.Panel6.BackColor = System.Drawing.Color.Azure
        Me.Panel6.Controls.Add(Me.Label25)
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.Label13)
        Me.Panel6.Controls.Add(Me.Label12)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.Label9)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Location = New System.Drawing.Point(0, -1)
        Me.Panel6.Size = New System.Drawing.Size(232, 249)
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(8, 112)
        Me.Label18.Size = New System.Drawing.Size(216, 40)
        Me.Label18.Text = "Press 'ENTER' to push the entry or result onto X and Y.  All operations occur bet" & _
            "ween X and Y"
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(8, 224)
        Me.Label14.Size = New System.Drawing.Size(216, 16)
        Me.Label14.Text = "X<>Y Exchange X and Y"
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(8, 208)
        Me.Label13.Size = New System.Drawing.Size(216, 16)
        Me.Label13.Text = "M>X  Recall stored value of X"
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(8, 192)
        Me.Label12.Size = New System.Drawing.Size(216, 16)
        Me.Label12.Text = "X>M Store the value of X"
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(8, 152)
        Me.Label11.Size = New System.Drawing.Size(216, 32)
        Me.Label11.Text = "The default units is 16ths if you do not press a fractions button."
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(8, 80)
        Me.Label9.Size = New System.Drawing.Size(216, 32)
        Me.Label9.Text = "Press the fraction button corresponding to the units used in the XX field."
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(8, 24)
        Me.Label3.Size = New System.Drawing.Size(216, 56)
        Me.Label3.Text = "Enter Feet and inches as FFIIXX where FF is a two (2) digit feet field, II is a t" & _
            "wo (2) digit inches field and XX is a two (2) digit fractions field."
        Me.TabAbout.Controls.Add(Me.Label5)
        Me.TabAbout.Controls.Add(Me.Label7)
        Me.TabAbout.Controls.Add(Me.lblver)
        Me.TabAbout.Controls.Add(Me.Label23)
        Me.TabAbout.Controls.Add(Me.Label6)
        Me.TabAbout.Controls.Add(Me.Label22)
        Me.TabAbout.Controls.Add(Me.Label24)
        Me.TabAbout.Controls.Add(Me.Panel2)
        Me.TabAbout.Location = New System.Drawing.Point(4, 4)
        Me.TabAbout.Size = New System.Drawing.Size(232, 246)
        Me.TabAbout.Text = "About"
        Me.lblver.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblver.Location = New System.Drawing.Point(120, 80)
        Me.lblver.Size = New System.Drawing.Size(64, 16)
        Me.lblver.Text = "ver 1.0.3"
        Me.lblver.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblFWVer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblFWVer.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblFWVer.Location = New System.Drawing.Point(144, 48)
        Me.lblFWVer.Size = New System.Drawing.Size(80, 16)
        Me.lblFWVer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label20.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label20.Location = New System.Drawing.Point(8, 48)
        Me.Label20.Size = New System.Drawing.Size(144, 16)
        Me.Label20.Text = "Compact Framework Ver."
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label24.Location = New System.Drawing.Point(40, 8)
        Me.Label24.Size = New System.Drawing.Size(56, 16)
        Me.Label24.Text = "TOOLS"
        Me.Label23.Font = New System.Drawing.Font("Technic", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label23.Location = New System.Drawing.Point(8, 224)
        Me.Label23.Size = New System.Drawing.Size(216, 16)
        Me.Label23.Text = "All rights reserved."
        Me.Label19.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label19.Location = New System.Drawing.Point(8, 28)
        Me.Label19.Size = New System.Drawing.Size(176, 16)
        Me.Label19.Text = "eMail: support@novatools.example"
        Me.Label8.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label8.Location = New System.Drawing.Point(8, 8)
        Me.Label8.Size = New System.Drawing.Size(152, 16)
        Me.Label8.Text = "web: www.novatools.example"
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label7.ForeColor = System.Drawing.Color.DarkGray
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Size = New System.Drawing.Size(32, 16)
        Me.Label7.Text = "Nova"
        Me.Label6.Font = New System.Drawing.Font("Technic", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(8, 208)
        Me.Label6.Size = New System.Drawing.Size(216, 16)
        Me.Label6.Text = "Copyright © 2004  Nova Tools, Inc."
        Me.tabReg.Controls.Add(Me.lblPurchaseReg)
        Me.tabReg.Controls.Add(Me.Label16)
        Me.tabReg.Controls.Add(Me.lblRegStatus)
        Me.tabReg.Controls.Add(Me.Panel3)
        Me.tabReg.Location = New System.Drawing.Point(4, 4)
        Me.tabReg.Size = New System.Drawing.Size(232, 246)
        Me.tabReg.Text = "Registration"
        Me.lblPurchaseReg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblPurchaseReg.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblPurchaseReg.Location = New System.Drawing.Point(8, 176)
        Me.lblPurchaseReg.Size = New System.Drawing.Size(208, 48)
        Me.lblPurchaseReg.Text = "Go to www.handango.com to purchase a registration code.   A registration code wil" & _
            "l enable all keypad keys."
        Me.Label16.Location = New System.Drawing.Point(120, 224)
        Me.Label16.Size = New System.Drawing.Size(104, 16)
        Me.lblRegStatus.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblRegStatus.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRegStatus.Location = New System.Drawing.Point(16, 8)
        Me.lblRegStatus.Size = New System.Drawing.Size(208, 24)
        Me.lblRegStatus.Text = "Un-Registered"
        Me.lblRegStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Panel3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel3.Controls.Add(Me.btnUnregister)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.txtUserName)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.btnRegister)
        Me.Panel3.Controls.Add(Me.txtRegCode)
        Me.Panel3.Location = New System.Drawing.Point(8, 40)
        Me.Panel3.Size = New System.Drawing.Size(216, 120)
        Me.btnUnregister.Enabled = False
        Me.btnUnregister.Location = New System.Drawing.Point(8, 88)
        Me.btnUnregister.Size = New System.Drawing.Size(80, 24)
        Me.btnUnregister.Text = "Un-Register"
        Me.Label17.Location = New System.Drawing.Point(8, 18)
        Me.Label17.Size = New System.Drawing.Size(64, 20)
        Me.Label17.Text = "User name"
        Me.txtUserName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtUserName.Enabled = False
        Me.txtUserName.Location = New System.Drawing.Point(72, 16)
        Me.txtUserName.Size = New System.Drawing.Size(136, 22)
        Me.txtUserName.Text = ""
        Me.Label15.Location = New System.Drawing.Point(8, 56)
        Me.Label15.Size = New System.Drawing.Size(112, 16)
        Me.Label15.Text = "Registration Code"
        Me.btnRegister.Location = New System.Drawing.Point(128, 88)
        Me.btnRegister.Size = New System.Drawing.Size(80, 24)
        Me.btnRegister.Text = "Register"
        Me.txtRegCode.Location = New System.Drawing.Point(160, 50)
        Me.txtRegCode.MaxLength = 5
        Me.txtRegCode.Size = New System.Drawing.Size(48, 22)
        Me.txtRegCode.Text = ""
        Me.txtRegCode.WordWrap = False
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 26.25!, System.Drawing.FontStyle.Bold)
        Me.Label22.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.Label22.Location = New System.Drawing.Point(40, 40)
        Me.Label22.Size = New System.Drawing.Size(152, 48)
        Me.Label22.Text = "FICalc"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Panel2.BackColor = System.Drawing.Color.Lavender
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.lblFWVer)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Location = New System.Drawing.Point(0, 128)
        Me.Panel2.Size = New System.Drawing.Size(232, 72)
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(8, 112)
        Me.Label5.Size = New System.Drawing.Size(128, 16)
        Me.Label5.Text = "Contact Information"
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label21.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.Label21.Location = New System.Drawing.Point(72, 3)
        Me.Label21.Size = New System.Drawing.Size(156, 18)
        Me.Label21.Text = "Feet and Inchs Calculator"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label25.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.Label25.Location = New System.Drawing.Point(8, 0)
        Me.Label25.Size = New System.Drawing.Size(224, 24)
        Me.Label25.Text = "Quick Help"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ClientSize = New System.Drawing.Size(240, 272)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Text = "FICalc"

    End Sub

End Class
