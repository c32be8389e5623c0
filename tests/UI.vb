''' <summary>
''' Drives ValleRix the way its user does: the program starts through its own Sub Main, and timers on
''' its UI thread act on the forms and message boxes it opens, as a user would click them.
''' </summary>
Module UI

    ''' <summary>
    ''' Runs Sub Main on a thread of its own (so it gets fresh default forms), runs Steps on the grid
    ''' once it is shown, closes the grid if Steps left it open, and waits till the program ends.
    ''' AtStart runs first on that thread, whose message loop alone drives the timers it sets.
    ''' </summary>
    Sub RunProgram(ByVal steps As Action(Of frmShowKeys), Optional ByVal atStart As Action = Nothing)
        Dim failure As Exception = Nothing
        Dim t As New Threading.Thread(
            Sub()
                Try
                    If atStart IsNot Nothing Then atStart()
                    WhenOpen(Of frmShowKeys)(Sub(grid)
                                                 steps(grid)
                                                 If grid.Visible Then grid.Close()
                                             End Sub)
                    frmMAIN.Main()
                Catch ex As Exception
                    failure = ex
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        f.Dispose()
                    Next
                End Try
            End Sub)
        t.IsBackground = True
        t.Start()
        If Not t.Join(60000) Then Throw New TimeoutException("ValleRix did not end")
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    ''' <summary>
    ''' Runs Action once a visible form of type T (that Which accepts) is open.
    ''' </summary>
    Sub WhenOpen(Of T As Form)(ByVal action As Action(Of T), Optional ByVal which As Func(Of T, Boolean) = Nothing)
        Dim tm As New Timer With {.Interval = 20}
        AddHandler tm.Tick, Sub()
                                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso (which Is Nothing OrElse which(x)))
                                If f Is Nothing Then Return
                                tm.Dispose()
                                action(f)
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>
    ''' Answers the next message boxes in turn with the buttons named; their texts land in the list.
    ''' </summary>
    Function Answer(ByVal ParamArray buttons() As String) As List(Of String)
        Dim texts As New List(Of String)
        Dim answered As Form = Nothing
        Dim tm As New Timer With {.Interval = 20}
        AddHandler tm.Tick, Sub()
                                Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(
                                    Function(f) f.Visible AndAlso f IsNot answered AndAlso f.GetType().Name = "MessageBoxForm")
                                If box Is Nothing Then Return
                                answered = box
                                texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                If texts.Count = buttons.Length Then tm.Dispose()
                                box.Controls.OfType(Of Button)().First(Function(b) b.Text = buttons(texts.Count - 1)).PerformClick()
                            End Sub
        tm.Start()
        Return texts
    End Function

    ''' <summary>
    ''' A right click on a grid cell, as the grid raises it: mouse up, then click.
    ''' </summary>
    Sub RightClick(ByVal grid As frmShowKeys, ByVal key As String, ByVal column As Integer)
        Dim e As New DataGridViewCellMouseEventArgs(column, RowOf(grid, key).Index, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Raise(grid.DGV2, "OnCellMouseUp", e)
        Raise(grid.DGV2, "OnCellMouseClick", e)
    End Sub

    ''' <summary>
    ''' Clicks an item of the grid's open right-click menu; only a shown item can be clicked.
    ''' </summary>
    Sub Choose(ByVal grid As frmShowKeys, ByVal item As ToolStripMenuItem)
        Assert.True(grid.CMS.Visible AndAlso item.Available, item.Text & " is not on the menu")
        grid.CMS.Close()
        item.PerformClick()
    End Sub

    ''' <summary>
    ''' Alt and Key pressed together in the grid.
    ''' </summary>
    Sub AltKey(ByVal grid As frmShowKeys, ByVal key As Keys)
        ' The X11 driver keeps the keyboard's state in a table that Control.ModifierKeys reads.
        Dim keyboard As Object = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("Keyboard", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim state As Byte() = CType(keyboard.GetType().GetField("key_state_table", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(keyboard), Byte())
        state(&H12) = &H80      ' VK_MENU, the Alt key, down
        Try
            Raise(grid.DGV2, "OnKeyDown", New KeyEventArgs(Keys.Alt Or key))
        Finally
            state(&H12) = 0
        End Try
    End Sub

    Function RowOf(ByVal grid As frmShowKeys, ByVal key As String) As DataGridViewRow
        Return grid.DGV2.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) CStr(r.Cells(2).Value) = key)
    End Function

    Private Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

End Module
