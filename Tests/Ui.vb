''' <summary>
''' Drives the programs' forms as a user would: clicks controls and answers the modal dialogs
''' (message boxes, colour and file dialogs) that a click opens.
''' </summary>
Friend Module Ui

    ''' <summary>
    ''' Runs act while a timer answers each modal dialog it opens; returns the dialogs answered.
    ''' </summary>
    Function Answering(ByVal answer As Action(Of Form), ByVal act As Action) As List(Of Form)
        Dim answered As New List(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If dialog.Modal AndAlso dialog.Visible AndAlso Not answered.Contains(dialog) Then
                                           answered.Add(dialog)
                                           answer(dialog)
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            act()
        Finally
            timer.Dispose()
        End Try
        Return answered
    End Function

    Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(dialog) dialog.DialogResult = result
    End Function

    ''' <summary>Types the path into Mono's file dialog and clicks its Open button.</summary>
    Function ChooseFile(ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim all = AllControls(dialog)
                   all.OfType(Of ComboBox).First(Function(box) box.GetType() Is GetType(ComboBox) AndAlso box.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   all.OfType(Of Button).First(Function(button) button.Text = "Open").PerformClick()
               End Sub
    End Function

    Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(AllControls(child))
        Next
        Return found
    End Function

    ''' <summary>Clicks a control that has no PerformClick, such as a Label.</summary>
    Sub Click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub
End Module
