' Stand-in for Excel (Microsoft.Office.Interop.Excel), a host program these machines lack: one workbook
' held in memory, with only the members the add-in calls.
Namespace Microsoft.Office.Interop.Excel

    Public Enum XlSheetVisibility
        xlSheetHidden = 0
        xlSheetVeryHidden = 2
        xlSheetVisible = -1
    End Enum

    Public Enum XlPlacement
        xlMoveAndSize = 1
        xlMove = 2
    End Enum

    Public Class Application
        Public Event SheetChange(ByVal Sh As Object, ByVal Target As Range)
        Public Property ScreenUpdating As Boolean = True
        Public ReadOnly Property ActiveWorkbook As Workbook
        Public ReadOnly Property WorksheetFunction As New WorksheetFunction

        ''' <summary>Excel starts with a new workbook of three sheets.</summary>
        Public Sub New()
            ActiveWorkbook = New Workbook()
            For Each name In {"Sheet1", "Sheet2", "Sheet3"}
                ActiveWorkbook.Worksheets.List.Add(New Worksheet(Me, name))
            Next
            ActiveWorkbook.Active = ActiveWorkbook.Worksheets.List(0)
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return ActiveWorkbook.Worksheets
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return ActiveWorkbook.Active
            End Get
        End Property

        Public ReadOnly Property Selection As Object
            Get
                Return ActiveWorkbook.Active.Selected
            End Get
        End Property

        ''' <summary>An address on the active sheet, or on another one as "Sheet2!A1:B3".</summary>
        Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Dim text As String = CStr(Cell1)
            Dim bang = text.LastIndexOf("!"c)
            If bang < 0 Then Return ActiveWorkbook.Active.Range(text, Cell2)
            Return Worksheets(text.Substring(0, bang).Trim("'"c)).Range(text.Substring(bang + 1), Cell2)
        End Function

        Public Function Intersect(ByVal Arg1 As Range, ByVal Arg2 As Range) As Range
            ' Ranges on two different sheets give Nothing in this stub, unlike Excel, which raises
            ' a run-time error for them.
            If Arg1.Sheet IsNot Arg2.Sheet Then Return Nothing
            Dim areas As New List(Of Area)
            For Each a In Arg1.Areas
                For Each b In Arg2.Areas
                    Dim r1 = Math.Max(a.R1, b.R1), c1 = Math.Max(a.C1, b.C1)
                    Dim r2 = Math.Min(a.R2, b.R2), c2 = Math.Min(a.C2, b.C2)
                    If r1 <= r2 AndAlso c1 <= c2 Then areas.Add(New Area(r1, c1, r2, c2))
                Next
            Next
            If areas.Count = 0 Then Return Nothing
            Return New Range(Arg1.Sheet, areas)
        End Function

        Public Function Union(ByVal Arg1 As Range, ByVal Arg2 As Range) As Range
            ' Arg2's sheet is never checked in this stub, so the result lies on Arg1's sheet even
            ' when Arg2 is on another one, unlike Excel, which raises an error for ranges on
            ' different sheets.
            Return New Range(Arg1.Sheet, Arg1.Areas.Concat(Arg2.Areas).ToList())
        End Function

        ''' <summary>
        ''' What the user answers: a modal dialog showing the prompt, its box holding the selection's
        ''' address. With Type 8, OK gives that Range; Cancel gives False.
        ''' </summary>
        Public Function InputBox(ByVal Prompt As String, Optional ByVal Title As Object = Nothing, Optional ByVal [Default] As Object = Nothing,
                                 Optional ByVal Left As Object = Nothing, Optional ByVal Top As Object = Nothing, Optional ByVal HelpFile As Object = Nothing,
                                 Optional ByVal HelpContextID As Object = Nothing, Optional ByVal [Type] As Object = Nothing) As Object
            Dim preset As String = If([Default] Is Nothing, "", CStr([Default]))
            If [Default] Is Nothing AndAlso TypeOf Selection Is Range Then preset = Selection.Address
            Using dialog As New InputBoxDialog(Prompt, If(Title Is Nothing, "输入", CStr(Title)), preset)
                If dialog.ShowDialog() <> DialogResult.OK Then Return False
                ' An address that cannot be read makes this stub throw an ArgumentException out of
                ' InputBox, unlike Excel, which reports the invalid reference and keeps the dialog
                ' open.
                If [Type] IsNot Nothing AndAlso CInt([Type]) = 8 Then Return Range(dialog.Answer.Text)
                Return dialog.Answer.Text
            End Using
        End Function

        Friend Sub OnSheetChange(ByVal sheet As Worksheet, ByVal target As Range)
            RaiseEvent SheetChange(sheet, target)
        End Sub
    End Class

    Friend Class InputBoxDialog
        Inherits Form
        Friend ReadOnly Answer As New TextBox With {.Dock = DockStyle.Top}

        Public Sub New(ByVal prompt As String, ByVal title As String, ByVal preset As String)
            Text = title
            ClientSize = New Size(320, 110)
            Dim ok As New Button With {.Text = "确定", .DialogResult = DialogResult.OK, .Location = New Point(150, 75)}
            Dim cancel As New Button With {.Text = "取消", .DialogResult = DialogResult.Cancel, .Location = New Point(235, 75)}
            Answer.Text = preset
            Controls.AddRange({ok, cancel, Answer, New Label With {.Text = prompt, .Dock = DockStyle.Top, .Height = 40}})
            AcceptButton = ok
            CancelButton = cancel
            ActiveControl = Answer
        End Sub
    End Class

    Public Class Workbook
        Friend Active As Worksheet
        Public ReadOnly Property Worksheets As New Sheets
    End Class

    Public Class Sheets
        Implements IEnumerable
        Friend ReadOnly List As New List(Of Worksheet)

        ''' <summary>A sheet by its name or its 1-based position.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    Dim found = List.FirstOrDefault(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New ArgumentException("No sheet named " & CStr(Index))
                    Return found
                End If
                Return List(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToList().GetEnumerator()
        End Function
    End Class

    Friend Structure Area
        Public R1, C1, R2, C2 As Integer

        Public Sub New(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            Me.R1 = Math.Min(r1, r2) : Me.R2 = Math.Max(r1, r2)
            Me.C1 = Math.Min(c1, c2) : Me.C2 = Math.Max(c1, c2)
        End Sub
    End Structure

    Public Class Worksheet
        Friend Const MaxRow As Integer = 1048576, MaxColumn As Integer = 16384
        Friend Const DefaultHeight As Double = 13.5, DefaultWidth As Double = 8, PointsPerChar As Double = 6
        Friend ReadOnly App As Application
        Friend ReadOnly Values As New Dictionary(Of (Integer, Integer), Object)
        Friend ReadOnly Heights As New Dictionary(Of Integer, Double)
        Friend ReadOnly Widths As New Dictionary(Of Integer, Double)
        Friend Selected As Object
        Public Property Name As String
        Public Property Visible As XlSheetVisibility = XlSheetVisibility.xlSheetVisible
        Public ReadOnly Property Shapes As Shapes

        Friend Sub New(ByVal app As Application, ByVal name As String)
            Me.App = app
            Me.Name = name
            Shapes = New Shapes()
            Selected = Range("A1")
        End Sub

        ''' <summary>Makes this the active sheet.</summary>
        Public Sub [Select]()
            ' The sheet's Visible setting is not checked here, so a hidden sheet becomes active,
            ' unlike Excel, which raises an error when a hidden sheet is selected.
            App.ActiveWorkbook.Active = Me
        End Sub

        Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Dim first As New Range(Me, ParseAreas(CStr(Cell1)))
            If Cell2 Is Nothing OrElse CStr(Cell2) = "" Then Return first
            Dim a = first.Areas(0), b = ParseAreas(CStr(Cell2))(0)
            Return New Range(Me, {New Area(Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2))}.ToList())
        End Function

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, {New Area(1, 1, MaxRow, MaxColumn)}.ToList())
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return Cells.Rows
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return Cells.Columns
            End Get
        End Property

        ''' <summary>The smallest area holding every value; A1 on an empty sheet.</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                If Values.Count = 0 Then Return Range("A1")
                Dim keys = Values.Keys
                Return New Range(Me, {New Area(keys.Min(Function(k) k.Item1), keys.Min(Function(k) k.Item2),
                                               keys.Max(Function(k) k.Item1), keys.Max(Function(k) k.Item2))}.ToList())
            End Get
        End Property

        ''' <summary>Puts the clipboard's image at the selected cell and selects the new picture.</summary>
        Public Sub Paste()
            Dim image = Clipboard.GetImage()
            If image Is Nothing Then
                ' Mono's X11 clipboard keeps a picture set in this process (XplatUIX11.Clipboard) but never hands it back.
                Dim store = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")?.GetField("Clipboard", System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.NonPublic)?.GetValue(Nothing)
                If store IsNot Nothing Then image = store.GetType().GetMethod("GetImage").Invoke(store, Nothing)
            End If
            ' This stub pastes only a picture and throws for anything else on the clipboard,
            ' unlike Excel's Worksheet.Paste, which also pastes text and copied cells.
            If image Is Nothing Then Throw New InvalidOperationException("The clipboard holds no picture.")
            Dim at As Range = If(TypeOf Selected Is Range, Selected, Range("A1"))
            Selected = Shapes.Add(New Bitmap(image), at.Left, at.Top, image.Width * 0.75, image.Height * 0.75)
        End Sub

        Friend Function RowTop(ByVal row As Integer) As Double
            Return DefaultHeight * (row - 1) + Heights.Where(Function(h) h.Key < row).Sum(Function(h) h.Value - DefaultHeight)
        End Function

        Friend Function ColumnLeft(ByVal column As Integer) As Double
            ' A fixed 6 points per character converts widths here, and the default width is 8
            ' characters, unlike Excel, which derives both from the standard font's character
            ' width.
            Return PointsPerChar * (DefaultWidth * (column - 1) + Widths.Where(Function(w) w.Key < column).Sum(Function(w) w.Value - DefaultWidth))
        End Function

        Friend Shared Function ParseAreas(ByVal text As String) As List(Of Area)
            Dim areas As New List(Of Area)
            For Each part In text.Replace("$", "").ToUpperInvariant().Split(","c)
                Dim ends = part.Trim().Split(":"c)
                If ends.Length > 2 Then Throw New ArgumentException("Bad address: " & text)
                Dim a = ParseCell(ends(0)), b = ParseCell(ends(ends.Length - 1))
                If a.Item1 = 0 Xor b.Item1 = 0 OrElse a.Item2 = 0 Xor b.Item2 = 0 OrElse ends.Length = 1 AndAlso (a.Item1 = 0 OrElse a.Item2 = 0) Then
                    Throw New ArgumentException("Bad address: " & text)
                End If
                ' "A:C" takes whole columns, "2:4" whole rows.
                areas.Add(New Area(If(a.Item1 = 0, 1, a.Item1), If(a.Item2 = 0, 1, a.Item2),
                                   If(b.Item1 = 0, MaxRow, b.Item1), If(b.Item2 = 0, MaxColumn, b.Item2)))
            Next
            Return areas
        End Function

        ''' <summary>"B3" gives (3, 2); a missing part is 0.</summary>
        Private Shared Function ParseCell(ByVal text As String) As (Integer, Integer)
            Dim m = System.Text.RegularExpressions.Regex.Match(text, "^([A-Z]{0,3})([0-9]{0,7})$")
            If Not m.Success OrElse text = "" Then Throw New ArgumentException("Bad address: " & text)
            Dim column = 0
            For Each ch In m.Groups(1).Value
                column = column * 26 + (AscW(ch) - 64)
            Next
            Dim row = If(m.Groups(2).Value = "", 0, CInt(m.Groups(2).Value))
            If row > MaxRow OrElse column > MaxColumn OrElse m.Groups(2).Value <> "" AndAlso row = 0 Then Throw New ArgumentException("Bad address: " & text)
            Return (row, column)
        End Function

        Friend Shared Function ColumnName(ByVal column As Integer) As String
            Dim name = ""
            Do While column > 0
                name = ChrW(65 + (column - 1) Mod 26) & name
                column = (column - 1) \ 26
            Loop
            Return name
        End Function
    End Class

    Public Class Range
        Implements IEnumerable
        Private Enum Kinds
            Cells
            Rows
            Columns
        End Enum
        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly Areas As List(Of Area)
        Private ReadOnly Kind As Kinds

        Friend Sub New(ByVal sheet As Worksheet, ByVal areas As List(Of Area))
            Me.New(sheet, areas, Kinds.Cells)
        End Sub

        Private Sub New(ByVal sheet As Worksheet, ByVal areas As List(Of Area), ByVal kind As Kinds)
            Me.Sheet = sheet
            Me.Areas = areas
            Me.Kind = kind
        End Sub

        Private ReadOnly Property First As Area
            Get
                Return Areas(0)
            End Get
        End Property

        Private Function Span(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer) As Range
            Return New Range(Sheet, {New Area(r1, c1, r2, c2)}.ToList())
        End Function

        Public ReadOnly Property Row As Integer
            Get
                Return First.R1
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return First.C1
            End Get
        End Property

        ''' <summary>Cells in all areas; through Rows or Columns, the rows or columns of the first area.</summary>
        Public ReadOnly Property Count As Long
            Get
                If Kind = Kinds.Rows Then Return First.R2 - First.R1 + 1
                If Kind = Kinds.Columns Then Return First.C2 - First.C1 + 1
                Return Areas.Sum(Function(a) CLng(a.R2 - a.R1 + 1) * (a.C2 - a.C1 + 1))
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Sheet, Areas, Kinds.Cells)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Sheet, Areas, Kinds.Rows)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Sheet, Areas, Kinds.Columns)
            End Get
        End Property

        ''' <summary>Through Rows or Columns the n-th row or column; else the cell at (row, column) counted from the top-left cell.</summary>
        Default Public ReadOnly Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Range
            Get
                Dim n = CInt(RowIndex)
                If Kind = Kinds.Rows Then Return Span(First.R1 + n - 1, First.C1, First.R1 + n - 1, First.C2)
                If Kind = Kinds.Columns Then Return Span(First.R1, First.C1 + n - 1, First.R2, First.C1 + n - 1)
                Return Span(First.R1 + n - 1, First.C1 + CInt(ColumnIndex) - 1, First.R1 + n - 1, First.C1 + CInt(ColumnIndex) - 1)
            End Get
        End Property

        Public Function Offset(Optional ByVal RowOffset As Integer = 0, Optional ByVal ColumnOffset As Integer = 0) As Range
            Return New Range(Sheet, Areas.Select(Function(a) New Area(a.R1 + RowOffset, a.C1 + ColumnOffset, a.R2 + RowOffset, a.C2 + ColumnOffset)).ToList())
        End Function

        Public Function Resize(Optional ByVal RowSize As Object = Nothing, Optional ByVal ColumnSize As Object = Nothing) As Range
            Dim rows = If(RowSize Is Nothing, First.R2 - First.R1 + 1, CInt(RowSize))
            Dim cols = If(ColumnSize Is Nothing, First.C2 - First.C1 + 1, CInt(ColumnSize))
            Return Span(First.R1, First.C1, First.R1 + rows - 1, First.C1 + cols - 1)
        End Function

        ''' <summary>"$B$3", "$B$3:$C$4", areas joined by commas.</summary>
        Public ReadOnly Property Address(Optional ByVal RowAbsolute As Boolean = True, Optional ByVal ColumnAbsolute As Boolean = True) As String
            Get
                Dim r = If(RowAbsolute, "$", ""), c = If(ColumnAbsolute, "$", "")
                Return String.Join(",", Areas.Select(Function(a)
                                                         Dim text = c & Worksheet.ColumnName(a.C1) & r & a.R1
                                                         If a.R1 = a.R2 AndAlso a.C1 = a.C2 Then Return text
                                                         Return text & ":" & c & Worksheet.ColumnName(a.C2) & r & a.R2
                                                     End Function))
            End Get
        End Property

        ''' <summary>A cell's value; for more cells an array (1-based) of the first area. Writing sets every cell.</summary>
        Public Property Value As Object
            Get
                If Count = 1 Then Return CellValue(First.R1, First.C1)
                Dim values = Array.CreateInstance(GetType(Object), {First.R2 - First.R1 + 1, First.C2 - First.C1 + 1}, {1, 1})
                For r = First.R1 To First.R2
                    For c = First.C1 To First.C2
                        values.SetValue(CellValue(r, c), r - First.R1 + 1, c - First.C1 + 1)
                    Next
                Next
                Return values
            End Get
            Set(ByVal value As Object)
                ' An array assigned to Value is stored whole in every cell in this stub, unlike
                ' Excel, which spreads a two-dimensional array across the range's cells.
                For Each cell As Range In Me
                    If value Is Nothing OrElse TypeOf value Is String AndAlso CStr(value) = "" Then
                        Sheet.Values.Remove((cell.Row, cell.Column))
                    Else
                        Sheet.Values((cell.Row, cell.Column)) = value
                    End If
                Next
                Sheet.App.OnSheetChange(Sheet, Me)
            End Set
        End Property

        Private Function CellValue(ByVal r As Integer, ByVal c As Integer) As Object
            Dim v As Object = Nothing
            Sheet.Values.TryGetValue((r, c), v)
            Return v
        End Function

        ''' <summary>Makes its sheet active and this range the selection.</summary>
        Public Sub [Select]()
            Sheet.Select()
            Sheet.Selected = Me
        End Sub

        ''' <summary>Copies the values of the first area to the cells from Destination's top-left cell on.</summary>
        Public Sub Copy(ByVal Destination As Range)
            ' Only values are copied in this stub, unlike Excel, which also copies formats and
            ' formulas.
            Dim target = Destination.Resize(First.R2 - First.R1 + 1, First.C2 - First.C1 + 1)
            Dim values = Resize().Cells.Cast(Of Range)().Select(Function(cell) CellValue(cell.Row, cell.Column)).ToList()
            For Each cell As Range In target
                Dim v = values((cell.Row - target.Row) * (First.C2 - First.C1 + 1) + cell.Column - target.Column)
                Destination.Sheet.Values.Remove((cell.Row, cell.Column))
                If v IsNot Nothing Then Destination.Sheet.Values((cell.Row, cell.Column)) = v
            Next
            Destination.Sheet.App.OnSheetChange(Destination.Sheet, target)
        End Sub

        ''' <summary>Row height in points, of the first row.</summary>
        Public Property RowHeight As Double
            Get
                Dim h As Double
                ' The first row's height is returned even when the rows differ, unlike Excel,
                ' which returns Null for rows of different heights.
                Return If(Sheet.Heights.TryGetValue(First.R1, h), h, Worksheet.DefaultHeight)
            End Get
            Set(ByVal value As Double)
                For r = First.R1 To First.R2
                    Sheet.Heights(r) = value
                Next
            End Set
        End Property

        ''' <summary>Column width in characters, of the first column.</summary>
        Public Property ColumnWidth As Double
            Get
                Dim w As Double
                Return If(Sheet.Widths.TryGetValue(First.C1, w), w, Worksheet.DefaultWidth)
            End Get
            Set(ByVal value As Double)
                For c = First.C1 To First.C2
                    Sheet.Widths(c) = value
                Next
            End Set
        End Property

        Public ReadOnly Property Left As Double
            Get
                Return Sheet.ColumnLeft(First.C1)
            End Get
        End Property

        Public ReadOnly Property Top As Double
            Get
                Return Sheet.RowTop(First.R1)
            End Get
        End Property

        Public ReadOnly Property Width As Double
            Get
                Return Sheet.ColumnLeft(First.C2 + 1) - Left
            End Get
        End Property

        Public ReadOnly Property Height As Double
            Get
                Return Sheet.RowTop(First.R2 + 1) - Top
            End Get
        End Property

        ''' <summary>The cells row by row, area by area.</summary>
        Public Iterator Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            For Each a In Areas
                For r = a.R1 To a.R2
                    For c = a.C1 To a.C2
                        Yield Span(r, c, r, c)
                    Next
                Next
            Next
        End Function
    End Class

    Public Class WorksheetFunction
        ''' <summary>How many cells of the range hold a value.</summary>
        Public Function CountA(ByVal Arg1 As Range) As Double
            Return Arg1.Sheet.Values.Keys.Where(Function(k) Arg1.Areas.Any(Function(a) k.Item1 >= a.R1 AndAlso k.Item1 <= a.R2 AndAlso k.Item2 >= a.C1 AndAlso k.Item2 <= a.C2)).Count()
        End Function
    End Class

    Public Class Shapes
        Implements IEnumerable
        Private ReadOnly List As New List(Of Shape)

        ''' <summary>Reads the picture into memory, so the file may be deleted right after.</summary>
        Public Function AddPicture(ByVal Filename As String, ByVal LinkToFile As Object, ByVal SaveWithDocument As Object,
                                   ByVal Left As Single, ByVal Top As Single, ByVal Width As Single, ByVal Height As Single) As Shape
            ' LinkToFile and SaveWithDocument are ignored and the picture is always embedded. A
            ' Width or Height of -1 is used as given, unlike Excel, where -1 keeps the picture's
            ' own size.
            Using stream As New IO.MemoryStream(IO.File.ReadAllBytes(Filename)), image = System.Drawing.Image.FromStream(stream)
                Return Add(New Bitmap(image), Left, Top, Width, Height)
            End Using
        End Function

        Friend Function Add(ByVal picture As Image, ByVal left As Single, ByVal top As Single, ByVal width As Single, ByVal height As Single) As Shape
            Dim shape As New Shape(List) With {.Picture = picture, .Name = "Picture " & (List.Count + 1), .Left = left, .Top = top, .Width = width, .Height = height}
            List.Add(shape)
            Return shape
        End Function

        ''' <summary>Walks a copy, so that a shape may be deleted inside the loop.</summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToList().GetEnumerator()
        End Function
    End Class

    Public Class Shape
        Private ReadOnly Owner As List(Of Shape)
        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Placement As XlPlacement = XlPlacement.xlMove
        Public ReadOnly Property ShapeRange As New ShapeRange
        ''' <summary>The picture itself, as the sheet shows it (the stand-in's own member).</summary>
        Public Property Picture As Image

        Friend Sub New(ByVal owner As List(Of Shape))
            Me.Owner = owner
        End Sub

        Public Sub Delete()
            Owner.Remove(Me)
        End Sub
    End Class

    Public Class ShapeRange
        ''' <summary>
        ''' This value has no effect in this stub, unlike Excel, where a locked aspect ratio makes
        ''' setting a picture's Width or Height scale the other one too.
        ''' </summary>
        Public Property LockAspectRatio As Integer = -1
    End Class
End Namespace
