''' <summary>
''' Drives the modal dialogs that a handler opens, as a user would: each answer acts on the next
''' new window that comes up, in order. A timer looks for it on the dialog's own message loop.
''' </summary>
Module Ui
    Public Sub Answer(ByVal handler As Action, ByVal ParamArray answers As Action(Of Form)())
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim unexpected As New List(Of String)
        Dim known As New List(Of Form)
        For Each fo As Form In Application.OpenForms
            known.Add(fo)
        Next
        Dim since As Date = Date.Now
        Dim t As New Timer With {.Interval = 50}
        ' A window that no answer expects is closed after a while, so that the test fails
        ' instead of waiting for a user.
        AddHandler t.Tick, Sub()
                               For Each fo As Form In Application.OpenForms
                                   If fo.Visible AndAlso Not known.Contains(fo) Then
                                       If pending.Count > 0 Then
                                           known.Add(fo)
                                           Dim act As Action(Of Form) = pending.Dequeue()
                                           ' An answer that throws closes its dialog, so that the test fails
                                           ' instead of waiting.
                                           fo.BeginInvoke(Sub()
                                                              Try
                                                                  act(fo)
                                                              Catch ex As Exception
                                                                  unexpected.Add(fo.Text & ": " & ex.Message)
                                                                  fo.Close()
                                                              End Try
                                                          End Sub)
                                           since = Date.Now
                                       ElseIf (Date.Now - since).TotalSeconds > 3 Then
                                           known.Add(fo)
                                           unexpected.Add(fo.Text & ": " & String.Join(" ", From c As Control In fo.Controls Select c.Text))
                                           fo.BeginInvoke(Sub() fo.Close())
                                       End If
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            handler()
        Finally
            t.Stop()
        End Try
        Assert.Empty(unexpected)
        Assert.Empty(pending)
    End Sub

    ''' <summary>Raises a control's event through its protected On... method, as the control does itself.</summary>
    Public Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    ''' <summary>The control of that name anywhere on the form.</summary>
    Public Function Find(ByVal parent As Control, ByVal name As String) As Control
        For Each c As Control In parent.Controls
            If c.Name = name Then Return c
            Dim inner As Control = Find(c, name)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Clicks the named button of the dialog (by Name, or by Text for a message box).</summary>
    Public Function Click(ByVal name As String) As Action(Of Form)
        Return Sub(f As Form)
                   Dim b As Control = Find(f, name)
                   If b Is Nothing Then b = ByText(f, name)
                   CType(b, Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Sets the dialog's fields, then clicks its button.</summary>
    Public Function Fill(ByVal fields As Action(Of Form), ByVal button As String) As Action(Of Form)
        Return Sub(f As Form)
                   fields(f)
                   Click(button)(f)
               End Sub
    End Function

    ''' <summary>Types a path into the open or save dialog and presses its Open or Save button.</summary>
    Public Function FileName(ByVal path As String) As Action(Of Form)
        Return Sub(f As Form)
                   For Each c As Control In f.Controls
                       If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = path
                   Next
                   Dim b As Control = ByText(f, "Open")
                   If b Is Nothing Then b = ByText(f, "Save")
                   CType(b, Button).PerformClick()
               End Sub
    End Function

    Private Function ByText(ByVal parent As Control, ByVal text As String) As Control
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = text Then Return c
            Dim inner As Control = ByText(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>A test data file, by its name in tests/data.</summary>
    Public Function Data(ByVal name As String) As String
        Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name)
    End Function
End Module
