' The rules the jobs rest on, called on a form instance or the ribbon.
Public Class RuleTests
    Inherits AddInTest

    <Test>
    Public Sub BatchJoinsARowWithEachSeparatorAndOptionalTitles()
        Dim sheet As Excel.Worksheet = App.ActiveSheet
        sheet.Range("A1").Value = "名" : sheet.Range("B1").Value = "号"
        sheet.Range("A2").Value = "Tom" : sheet.Range("B2").Value = 7
        sheet.Range("A1:B2").Select() ' titles come from the selection's first row
        ' With titles on, each value is prefixed by its column's first-row heading and a colon;
        ' 换行符 joins with CRLF and 空格 with a space.
        Dim form As New 速码工具.批量生成, row = sheet.Range("A2:B2")
        Assert.That(form.join_rng(row, "|", False), [Is].EqualTo("Tom|7"))
        Assert.That(form.join_rng(row, "|", True), [Is].EqualTo("名:Tom|号:7"))
        Assert.That(form.join_rng(row, "换行符", False), [Is].EqualTo("Tom" & vbCrLf & "7"))
        Assert.That(form.join_rng(row, "换行符", True), [Is].EqualTo("名:Tom" & vbCrLf & "号:7"))
        Assert.That(form.join_rng(row, "空格", False), [Is].EqualTo("Tom 7"))
        Assert.That(form.join_rng(row, "空格", True), [Is].EqualTo("名:Tom 号:7"))
        ' An empty one-cell row joins to nothing, so 生成 skips it.
        Assert.That(form.join_rng(sheet.Range("C2"), "换行符", False), [Is].Empty)
    End Sub

    <Test>
    Public Sub LogoIsAQuarterOfTheCodeAtMostAndStaysCentredInTheMargin()
        Dim form As New 速码工具.批量生成
        ' A code with no logo and no margin gives the base size against which the logo and the
        ' margin are measured.
        Dim plain = form.Create_qrcode("logo", "Byte", 4, 0, 3, "", "UTF8", "", 0)
        For Each side In {500, 6}
            Dim logo = RedLogo(side)
            Dim code As Bitmap = form.Create_qrcode("logo", "Byte", 4, 0, 3, "", "UTF8", logo, 10)
            ' The logo is a square of the smaller of a quarter of the base width and its own side,
            ' centred and then shifted by the 10 margin. For a base 100 wide, a side-500 logo
            ' becomes 25 at CInt(37.5)=38, plus 10, so 48; a side-6 logo stays 6 at 47+10=57.
            Dim size = Math.Min(plain.Width \ 4, side), at = CInt((plain.Width - size) / 2) + 10
            ' A margin of 10 adds 10 on each side, so 20 to the width and 20 to the height.
            Assert.That(code.Size, [Is].EqualTo(plain.Size + New Size(20, 20)))
            Assert.That(RedArea(code), [Is].EqualTo(New Rectangle(at, at, size, size)), "logo of " & side)
            ' The logo covers part of the code and must still leave it readable as "logo".
            Assert.That(Decode(code), [Is].EqualTo("logo"))
        Next
    End Sub

    <Test>
    Public Sub RibbonMapsItsDropDownsAndJoinsNonEmptyCells()
        ' 换行符 maps to CRLF, both the empty string and 无 map to nothing, 空格 maps to a space, and
        ' any other text passes through as it is.
        Assert.That({"换行符", "", "无", "空格", "@"}.Select(AddressOf Ribbon.getsplit_str), [Is].EqualTo({vbCrLf, "", "", " ", "@"}))
        ' An unknown level such as "?" falls back to 1, the same as M15%.
        Assert.That({"L7%", "M15%", "Q25%", "H30%", "?"}.Select(AddressOf Ribbon.getcorrectlevel), [Is].EqualTo({0, 1, 2, 3, 1}))
        App.ActiveSheet.Range("A1").Value = "a"
        App.ActiveSheet.Range("A3").Value = "b"
        ' The empty A2 is skipped, so the separator appears only once between a and b.
        Assert.That(Ribbon.join_rng("A1:A3", vbCrLf), [Is].EqualTo("a" & vbCrLf & "b"))
        Assert.That(Ribbon.join_rng("A1:A3", ""), [Is].EqualTo("ab"))
    End Sub

    ''' <summary>The smallest rectangle holding every red pixel.</summary>
    Private Shared Function RedArea(ByVal picture As Bitmap) As Rectangle
        ' A pixel counts as red when R is above 200 and G is below 100; Min and Max below throw if
        ' no pixel is red.
        Dim found = From x In Enumerable.Range(0, picture.Width) From y In Enumerable.Range(0, picture.Height)
                    Let c = picture.GetPixel(x, y) Where c.R > 200 AndAlso c.G < 100 Select New Point(x, y)
        Dim left = found.Min(Function(p) p.X), top = found.Min(Function(p) p.Y)
        Return New Rectangle(left, top, found.Max(Function(p) p.X) - left + 1, found.Max(Function(p) p.Y) - top + 1)
    End Function
End Class
