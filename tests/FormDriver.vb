Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts Form1 as the program does, on a registry store that the test sets up, and answers
''' the message boxes it opens.
''' </summary>
Module FormDriver
    ''' <summary>ownerName Nothing: a device with no owner name; code Nothing: none stored.</summary>
    Public Function Start(ByVal ownerName As String, ByVal code As String, Optional ByRef messages As List(Of String) = Nothing) As Form1
        Owner.Store(ownerName)
        Dim key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\FICalc\RegCode")
        If code Is Nothing Then key.DeleteValue("Code", False) Else key.SetValue("Code", code)
        key.Close()
        inchOnlyFlag = False
        Dim form As Form1 = Nothing
        messages = Answer(Sub() form = New Form1())
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Runs action, closing each message box it opens; returns their texts.</summary>
    Public Function Answer(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Modal).ToList()
                    texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                    box.Close()
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Selects the tab that holds the buttons, then clicks them in turn.</summary>
    Public Sub Click(ByVal form As Form1, ParamArray buttons As Button())
        form.TabControl1.SelectedTab = CType(buttons(0).Parent.Parent, TabPage)
        Application.DoEvents()
        For Each button In buttons
            button.PerformClick()
        Next
    End Sub
End Module
