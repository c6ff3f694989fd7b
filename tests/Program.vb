<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Program

    ''' <summary>
    ''' A new Form1 as the program shows it: its Load fills SMPS and the tables, loads the defaults
    ''' and runs Valid spec.
    ''' </summary>
    Function LoadedForm() As Form1
        Global.FLYBACK_AUTOMATION.My.MyProject.Forms.Form1 = Nothing
        Dim form As Form1 = Global.FLYBACK_AUTOMATION.My.MyProject.Forms.Form1
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Selects the tab that holds the button and presses it, as a user does.
    ''' </summary>
    Sub Press(ByVal form As Form1, ByVal button As Button)
        Dim page As Control = button.Parent
        While Not TypeOf page Is TabPage OrElse page.Parent IsNot form.TabControl1
            page = page.Parent
        End While
        form.TabControl1.SelectedTab = page
        If TypeOf button.Parent Is TabPage AndAlso button.Parent.Parent Is form.TabControl2 Then form.TabControl2.SelectedTab = button.Parent
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Runs the action and closes each message box it shows; returns how many there were.
    ''' </summary>
    Function BoxesClosed(ByVal action As Action) As Integer
        Dim closed As Integer = 0
        Using timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           If Not TypeOf box Is Form1 Then box.Close() : closed += 1
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return closed
    End Function

End Module
