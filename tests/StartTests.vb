''' <summary>
''' Checks what Form1 shows right after it starts, for the three registry states Start can set up:
''' an owner name with no code, no owner name, and a stored code that does not fit the owner. Start
''' gathers any message boxes raised while the form is constructed.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartsUnregisteredWithTheOwnerName()
        Dim messages As List(Of String) = Nothing
        Using form = Start("Jane Doe", Nothing, messages)
            Assert.Empty(messages)
            Assert.Equal("Jane Doe", form.txtUserName.Text)
            Assert.Equal("Un-Registered", form.lblRegStatus.Text)
            ' The keys 7 to 9 stay disabled and the registration tab is selected.
            Assert.False(form.btn7.Enabled Or form.btn8.Enabled Or form.btn9.Enabled)
            Assert.True(form.lblPurchaseReg.Visible)
            Assert.Same(form.tabReg, form.TabControl1.SelectedTab)
        End Using
    End Sub

    <Fact>
    Public Sub AsksForAnOwnerNameThenStarts()
        Dim messages As List(Of String) = Nothing
        ' With no owner name the form warns once, then still opens unregistered.
        Using form = Start(Nothing, Nothing, messages)
            Assert.StartsWith("Your device does not have an owner name.", Assert.Single(messages))
            Assert.True(form.Visible)
            Assert.Equal("Un-Registered", form.lblRegStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RefusesAStoredCodeThatDoesNotFitTheOwner()
        Dim messages As List(Of String) = Nothing
        ' The stored code is checked at start. The refusal names the owner, and btnRegister stays
        ' enabled so that another code can be entered.
        Using form = Start("Jane Doe", "12345", messages)
            Assert.Equal("Invalid registration code" & vbCrLf & "for Jane Doe", Assert.Single(messages))
            Assert.Equal("Un-Registered", form.lblRegStatus.Text)
            Assert.False(form.btn7.Enabled)
            Assert.True(form.btnRegister.Enabled)
        End Using
    End Sub
End Class
