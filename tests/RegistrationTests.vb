''' <summary>
''' Exercises the registration, About and Help tabs and the Quit menu on a freshly started,
''' unregistered form. A refused code must leave the status text, the disabled keys and the stored
''' registry value as they were.
''' </summary>
Public Class RegistrationTests
    <Theory>
    <InlineData("12345")>
    <InlineData("")>
    Public Sub RegisterRefusesAWrongCode(ByVal code As String)
        Using form = Start("Jane Doe", Nothing)
            form.txtRegCode.Text = code
            Assert.Equal({"Invalid registration code"}, Answer(Sub() Click(form, form.btnRegister)))
            Assert.Equal("Un-Registered", form.lblRegStatus.Text)
            Assert.False(form.btn7.Enabled)
            ' Start creates the RegCode key, so OpenSubKey finds it; the null Code value shows
            ' that a refused code is never saved.
            Assert.Null(Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\FICalc\RegCode").GetValue("Code"))
        End Using
    End Sub

    <Fact>
    Public Sub AboutAndHelpShowTheirText()
        Using form = Start("Jane Doe", Nothing)
            form.TabControl1.SelectedTab = form.TabAbout
            Application.DoEvents()
            Assert.True(form.lblFWVer.Visible)
            Assert.Equal(Environment.Version.ToString(), form.lblFWVer.Text)
            form.TabControl1.SelectedTab = form.tabHelp
            Application.DoEvents()
            Assert.True(form.Label3.Visible)
            Assert.StartsWith("Enter Feet and inches as FFIIXX", form.Label3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub QuitEndsTheProgram()
        Using form = Start("Jane Doe", Nothing)
            ' MenuItem2 is the Quit item, and once pending messages are handled the form must
            ' already be disposed.
            form.MenuItem2.PerformClick()
            Application.DoEvents()
            Assert.True(form.IsDisposed)
        End Using
    End Sub
End Class
