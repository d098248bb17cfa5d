Module AllFunction

#Region "tabs"
    ' Draws one tab of an owner-drawn tab control: its text, the selected tab in bold white on
    ' blue. (The rename box takes the selected tab's place from findRenameLocation.)
    Public Sub tabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs, ByVal TabControl1 As TabControl, ByRef LocationX As Decimal, ByRef LWidth As Decimal, ByRef LHeight As Decimal)
        Dim selected As Boolean = (e.Index = TabControl1.SelectedIndex)
        Using back As New SolidBrush(If(selected, Color.Blue, SystemColors.Control)), _
              tabFont As New Font(TabControl1.Font, If(selected, FontStyle.Bold, FontStyle.Regular))
            e.Graphics.FillRectangle(back, e.Bounds)
            TextRenderer.DrawText(e.Graphics, TabControl1.TabPages(e.Index).Text, tabFont, e.Bounds, If(selected, Color.White, Color.Black))
        End Using
    End Sub

    ' A right click on the tabs opens their menu (Delete, Rename) where the mouse is.
    Public Sub TabRight_Click(ByVal menu As ContextMenuStrip, ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right Then
            menu.Show(CType(sender, Control), e.Location)
        End If
    End Sub

    ' Removes the selected tab; "New Tab" (the first) is never removed. RemoveIndex is the removed
    ' sheet's place in the list of sheets. With MouseOnTab False, ResNewTab adds a sheet only when
    ' none is left.
    Public Function DeleteTab(ByVal TabControl1 As TabControl, ByRef MouseOnTab As Boolean, ByRef RemoveIndex As Integer) As Boolean
        Dim index As Integer = TabControl1.SelectedIndex
        If index < 1 Then
            Return False
        End If
        MouseOnTab = False
        RemoveIndex = index - 1
        TabControl1.TabPages.RemoveAt(index)
        If TabControl1.TabCount > 1 Then
            TabControl1.SelectedIndex = Math.Min(index, TabControl1.TabCount - 1)
        End If
        CType(TabControl1.FindForm(), BuyResidential).ResNewTab()
        Return True
    End Function

    ' The selected tab's left edge, width and height, for the rename box.
    Public Sub findRenameLocation(ByRef LWidth As Decimal, ByRef LHeight As Decimal, ByRef LocationX As Decimal, ByVal TabControl1 As TabControl)
        Dim tabRect As Rectangle = TabControl1.GetTabRect(TabControl1.SelectedIndex)
        LocationX = TabControl1.Left + tabRect.X
        LWidth = tabRect.Width
        LHeight = tabRect.Height
    End Sub

    ' Shows the rename box over the selected tab, holding its text; leaving the box renames the tab.
    Public Sub RenameTab(ByVal TabControl1 As TabControl, ByVal txtRename As TextBox, ByVal LWidth As Decimal, ByVal LHeight As Decimal, ByVal LocationX As Decimal, ByVal LocationY As Decimal)
        If TabControl1.SelectedIndex < 1 Then
            Exit Sub
        End If
        txtRename.Location = New Point(CInt(LocationX), CInt(LocationY + TabControl1.GetTabRect(TabControl1.SelectedIndex).Y))
        txtRename.Size = New Size(CInt(LWidth), CInt(LHeight))
        txtRename.Text = TabControl1.SelectedTab.Text.Trim()
        txtRename.Visible = True
        txtRename.BringToFront()
        txtRename.Focus()
        txtRename.SelectAll()
    End Sub
#End Region

#Region "grids"
    ' Asks whether a month's existing additional payment is to be replaced.
    Public Function Message() As Boolean
        Return MessageBox.Show("This month already has an additional payment. Do you want to replace it?", "Additional Payment", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
    End Function

    ' Removes the selected rows, never the new-row line; True when a row was removed. The rows go
    ' through the grid's binding source, so they leave the sheet's list as well.
    Public Function deleteDatagrid(ByVal grid As DataGridView) As Boolean
        Dim items As List(Of Object) = (From row As DataGridViewRow In grid.SelectedRows Where Not row.IsNewRow Select row.DataBoundItem).ToList()
        For Each item As Object In items
            CType(grid.DataSource, BindingSource).Remove(item)
        Next
        Return items.Count > 0
    End Function

    Public Sub DataGridViewErrorMessage()
        MessageBox.Show("Please enter a valid value: amounts are numbers such as 1250.00.", "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ' The Delete key removes the selected rows.
    Public Sub DeleteKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal grid As DataGridView)
        If e.KeyCode = Keys.Delete Then
            deleteDatagrid(grid)
            e.Handled = True
        End If
    End Sub

    ' The first columns name a row (month and due date): they take the header colour.
    Public Sub ChangeColor(ByVal grid As DataGridView, ByVal columns As Integer)
        For i As Integer = 0 To Math.Min(columns, grid.Columns.Count) - 1
            If grid.Columns(i).DefaultCellStyle.BackColor <> grid.ColumnHeadersDefaultCellStyle.BackColor Then
                grid.Columns(i).DefaultCellStyle.BackColor = grid.ColumnHeadersDefaultCellStyle.BackColor
            End If
        Next
    End Sub
#End Region

End Module
