' Stands in for Excel's window, which these machines lack: the ribbon the add-in made, the active sheet's
' top-left cells as an editable grid with its pictures drawn over it, and tabs for the visible sheets.
' A timer shows what the add-in changes in the workbook.
Imports Microsoft.Office.Tools.Ribbon

Public Class ExcelWindow
    Inherits Form
    Private Const NRows As Integer = 40, NCols As Integer = 15
    Private Const Px As Single = 96 / 72 ' pixels per point
    Private ReadOnly App As Excel.Application
    Private WithEvents Grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
        .AllowUserToResizeRows = False, .AllowUserToResizeColumns = False, .RowHeadersWidth = 50}
    Private ReadOnly SheetTabs As New ToolStrip With {.Dock = DockStyle.Bottom, .GripStyle = ToolStripGripStyle.Hidden}
    Private ReadOnly SelectionLabel As New ToolStripLabel With {.Alignment = ToolStripItemAlignment.Right}
    Private WithEvents Ticker As New Timer With {.Interval = 300}
    Private ReadOnly Synced As New List(Of Control) ' ribbon controls whose state the add-in may set; Tag: the ribbon control
    Private Sheet As Excel.Worksheet
    Private ShownSelection As Object, ShownTabs As String, ShownPictures As String
    Private Loading As Boolean

    Public Sub New(ByVal app As Excel.Application, ByVal ribbons As RibbonFactory)
        Me.App = app
        Text = "Book1 - Excel (stand-in)"
        Size = New Size(1280, 820)
        Dim ribbon As New TabControl With {.Dock = DockStyle.Top, .Height = 140}
        For Each ribbonTab In ribbons.Ribbons.SelectMany(Function(r) r.Tabs)
            Dim page As New TabPage(ribbonTab.Label)
            Dim x = 2
            For Each group In ribbonTab.Groups
                ' Three controls to a column; a separator starts a new column, as in Office.
                Dim box As New GroupBox With {.Text = group.Label, .Location = New Point(x, 0), .Height = 108}
                Dim colX = 6, y = 18, right = 6
                For Each item In group.Items
                    If TypeOf item Is RibbonSeparator OrElse y = 18 + 3 * 28 Then
                        If y > 18 Then colX = right + 10 : y = 18
                        If TypeOf item Is RibbonSeparator Then Continue For
                    End If
                    right = Math.Max(right, AddControl(box, item, colX, y))
                    y += 28
                Next
                box.Width = right + 6
                page.Controls.Add(box)
                x += box.Width + 2
            Next
            ribbon.TabPages.Add(page)
        Next
        For c = 1 To NCols
            Grid.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = ChrW(64 + c), .SortMode = DataGridViewColumnSortMode.NotSortable, .ValueType = GetType(String)})
        Next
        ' Mono draws no text in a cell lower than its line, and Chinese falls back to a taller font: at 7.5 pt it
        ' still shows in Excel's default row of 13.5 pt (18 px).
        Grid.DefaultCellStyle.Font = New Font(Grid.Font.FontFamily, 7.5F)
        Grid.Rows.Add(NRows)
        For r = 1 To NRows
            Grid.Rows(r - 1).HeaderCell.Value = CStr(r)
        Next
        Controls.AddRange({Grid, SheetTabs, ribbon})
        ShowWorkbook()
        Ticker.Start()
    End Sub

    ''' <summary>
    ''' Puts WinForms controls for a ribbon control into the group at (x, y): using them raises the ribbon
    ''' control's event as Office does. Returns their right edge.
    ''' </summary>
    Private Function AddControl(ByVal box As GroupBox, ByVal item As RibbonControl, ByVal x As Integer, ByVal y As Integer) As Integer
        Dim it As Object = item
        Dim ctl As Control
        If TypeOf item Is RibbonButton Then
            ctl = New Button With {.Text = item.Label}
            AddHandler ctl.Click, Sub() it.PerformClick()
        ElseIf TypeOf item Is RibbonCheckBox Then
            ctl = New CheckBox With {.Text = item.Label, .AutoCheck = False}
            AddHandler ctl.Click, Sub() it.PerformClick()
        Else
            Dim label As New Label With {.Text = item.Label, .AutoSize = True, .Location = New Point(x, y + 4)}
            box.Controls.Add(label)
            x += label.PreferredWidth + 4
            If TypeOf item Is RibbonEditBox Then
                ' The user types and leaves the box (or presses Enter).
                ctl = New TextBox With {.Width = 90}
                Dim commit = Sub() If ctl.Text <> it.Text Then it.PerformTextChanged(ctl.Text)
                AddHandler ctl.Leave, Sub() commit()
                AddHandler ctl.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then commit()
            Else
                Dim combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 90}
                combo.Items.AddRange(CType(item, RibbonDropDown).Items.Select(Function(i) i.Label).ToArray())
                AddHandler combo.SelectionChangeCommitted, Sub() it.PerformSelect(combo.SelectedIndex)
                ctl = combo
            End If
        End If
        If TypeOf item IsNot RibbonButton Then Synced.Add(ctl)
        ctl.Tag = item
        ctl.Location = New Point(x, y)
        ctl.Width = Math.Max(ctl.Width, ctl.PreferredSize.Width)
        box.Controls.Add(ctl)
        Return ctl.Right
    End Function

    ''' <summary>Shows the active sheet, its values, sizes, pictures and selection, the sheet tabs and the ribbon's state.</summary>
    Private Sub ShowWorkbook() Handles Ticker.Tick
        If Grid.IsCurrentCellInEditMode OrElse Not App.ScreenUpdating Then Return
        Loading = True
        Sheet = App.ActiveSheet
        Dim visible = App.Worksheets.Cast(Of Excel.Worksheet)().Where(Function(s) s.Visible = Excel.XlSheetVisibility.xlSheetVisible).ToList()
        Dim tabs = String.Join("|", visible.Select(Function(s) s.Name)) & ">" & Sheet.Name
        If tabs <> ShownTabs Then
            ShownTabs = tabs
            SheetTabs.Items.Clear()
            For Each s In visible
                Dim button As New ToolStripButton(s.Name) With {.Checked = s Is Sheet}
                AddHandler button.Click, Sub()
                                             s.Select()
                                             ShowWorkbook()
                                         End Sub
                SheetTabs.Items.Add(button)
            Next
            SheetTabs.Items.Add(SelectionLabel)
        End If
        Dim values = Sheet.Range("A1", Sheet.Cells(NRows, NCols).Address).Value
        For r = 1 To NRows
            Grid.Rows(r - 1).Height = Math.Max(3, CInt(Sheet.Cells(r, 1).Height * Px))
            For c = 1 To NCols
                Dim text = Convert.ToString(values(r, c))
                If Convert.ToString(Grid(c - 1, r - 1).Value) <> text Then Grid(c - 1, r - 1).Value = text
            Next
        Next
        For c = 1 To NCols
            Grid.Columns(c - 1).Width = Math.Max(3, CInt(Sheet.Cells(1, c).Width * Px))
        Next
        Dim pictures = String.Join(";", Sheet.Shapes.Cast(Of Excel.Shape)().Select(Function(p) $"{p.Left},{p.Top},{p.Width},{p.Height},{p.Picture.GetHashCode()}"))
        If pictures <> ShownPictures Then ShownPictures = pictures : Grid.Invalidate()
        If App.Selection IsNot ShownSelection Then ShowSelection()
        For Each ctl In Synced
            Dim it As Object = ctl.Tag
            If TypeOf ctl Is CheckBox Then
                CType(ctl, CheckBox).Checked = it.Checked
            ElseIf TypeOf ctl Is TextBox AndAlso Not ctl.Focused Then
                ctl.Text = If(it.Text, "")
            ElseIf TypeOf ctl Is ComboBox AndAlso Not ctl.Focused Then
                CType(ctl, ComboBox).SelectedIndex = it.SelectedItemIndex
            End If
        Next
        Loading = False
    End Sub

    ''' <summary>Marks the cells of Application.Selection in the grid (when the add-in or a sheet tab changed it).</summary>
    Private Sub ShowSelection()
        ShownSelection = App.Selection
        SelectionLabel.Text = If(TypeOf ShownSelection Is Excel.Range, ShownSelection.Address, TypeName(ShownSelection))
        Grid.ClearSelection()
        If TypeOf ShownSelection IsNot Excel.Range Then Return
        Dim shown As Excel.Range = App.Intersect(ShownSelection, Sheet.Range("A1", Sheet.Cells(NRows, NCols).Address))
        If shown Is Nothing Then Return
        Grid.CurrentCell = Grid(shown.Column - 1, shown.Row - 1)
        For Each cell As Excel.Range In shown
            Grid(cell.Column - 1, cell.Row - 1).Selected = True
        Next
    End Sub

    ''' <summary>The selected cells, as rectangles ("A1:A2,C3:D4"), become the selection.</summary>
    Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        If Loading OrElse Sheet Is Nothing Then Return
        Dim cells = Grid.SelectedCells.Cast(Of DataGridViewCell)().Select(Function(cell) (cell.RowIndex + 1, cell.ColumnIndex + 1)).ToList()
        Dim areas As New List(Of String)
        Do While cells.Count > 0
            Dim r1 = cells.Min(Function(k) k.Item1)
            Dim c1 = cells.Where(Function(k) k.Item1 = r1).Min(Function(k) k.Item2), r2 = r1, c2 = c1
            Do While cells.Contains((r1, c2 + 1)) : c2 += 1 : Loop
            Do While Enumerable.Range(c1, c2 - c1 + 1).All(Function(c) cells.Contains((r2 + 1, c))) : r2 += 1 : Loop
            cells.RemoveAll(Function(k) k.Item1 >= r1 AndAlso k.Item1 <= r2 AndAlso k.Item2 >= c1 AndAlso k.Item2 <= c2)
            areas.Add(Sheet.Cells(r1, c1).Address & ":" & Sheet.Cells(r2, c2).Address)
        Loop
        If areas.Count = 0 Then Return
        Sheet.Range(String.Join(",", areas)).Select()
        ShownSelection = App.Selection
        SelectionLabel.Text = ShownSelection.Address
    End Sub

    ''' <summary>Typing into a cell sets its Range.Value (so SheetChange fires); numbers are stored as numbers, as Excel does.</summary>
    Private Sub Grid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEndEdit
        Dim text = Convert.ToString(Grid(e.ColumnIndex, e.RowIndex).Value)
        Sheet.Cells(e.RowIndex + 1, e.ColumnIndex + 1).Value = If(IsNumeric(text), CObj(CDbl(text)), text)
    End Sub

    ''' <summary>The sheet's pictures at their place and size in points, over the cells.</summary>
    Private Sub Grid_Paint(sender As Object, e As PaintEventArgs) Handles Grid.Paint
        If Sheet Is Nothing Then Return
        Dim firstRow = Grid.FirstDisplayedScrollingRowIndex, firstCol = Grid.FirstDisplayedScrollingColumnIndex
        Dim first = Grid.GetCellDisplayRectangle(firstCol, firstRow, False)
        Dim x0 = first.X - Grid.FirstDisplayedScrollingColumnHiddenWidth - Sheet.Cells(1, firstCol + 1).Left * Px
        Dim y0 = first.Y - Sheet.Cells(firstRow + 1, 1).Top * Px
        e.Graphics.IntersectClip(Rectangle.FromLTRB(first.X, first.Y, Grid.Width, Grid.Height))
        For Each p As Excel.Shape In Sheet.Shapes
            e.Graphics.DrawImage(p.Picture, CSng(x0 + p.Left * Px), CSng(y0 + p.Top * Px), p.Width * Px, p.Height * Px)
        Next
    End Sub

    Private Sub Grid_Scroll(sender As Object, e As ScrollEventArgs) Handles Grid.Scroll
        Grid.Invalidate()
    End Sub
End Class
