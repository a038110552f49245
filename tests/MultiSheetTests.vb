' 多表添加 (ribbon 多表添加 → 多表生成): one code a chosen sheet, from the same addresses on each.
Public Class MultiSheetTests
    Inherits AddInTest

    Private Shared Function Open() As 速码工具.多表生成
        Ribbon.Button7.PerformClick()
        Return Application.OpenForms.OfType(Of 速码工具.多表生成)().Single()
    End Function

    <Test>
    Public Sub EachChosenSheetGetsItsOwnCode()
        For n = 1 To 3
            App.Worksheets(n).Range("A1").Value = "a" & n
            App.Worksheets(n).Range("B2").Value = "b" & n
        Next
        ' Sheet3 is hidden here; the run must still code it and leave it visible.
        App.Worksheets(3).Visible = Excel.XlSheetVisibility.xlSheetHidden
        Dim f = Open()
        ' With nothing chosen the run stops at the data address prompt and screen updating stays
        ' on.
        Answering(Sub() f.Button7.PerformClick(), "OK")
        Assert.That(App.ScreenUpdating)
        ' This filter and selection must list Sheet1 and Sheet3: only those two get a picture, and
        ' Sheet2 gets none.
        f.TextBox1.Text = "3"
        f.ListBox1.SelectedIndex = 0
        f.Button1.PerformClick()
        Answering(Sub() f.Button3.PerformClick(), "A1,B2")
        Answering(Sub() f.Button4.PerformClick(), "D3:E4")
        Answering(Sub() f.Button7.PerformClick(), "OK")
        For Each n In {1, 3}
            Dim sheet As Excel.Worksheet = App.Worksheets(n), cell = sheet.Range("D3:E4")
            Dim p = Pictures(sheet).Single()
            ' Each picture is named Qrcode plus its sheet's name, fills D3:E4 and joins that
            ' sheet's own A1 and B2 with "|".
            Assert.That(p.Name, [Is].EqualTo("QrcodeSheet" & n))
            Assert.That({p.Left, p.Top, p.Width, p.Height}, [Is].EqualTo({cell.Left, cell.Top, cell.Width, cell.Height}).Within(0.01))
            Assert.That(Decode(p.Picture), [Is].EqualTo("a" & n & "|b" & n))
        Next
        Assert.That(Pictures(App.Worksheets(2)), [Is].Empty)
        Assert.That(App.Worksheets(3).Visible, [Is].EqualTo(Excel.XlSheetVisibility.xlSheetVisible))
        ' Button9 removes the codes from every sheet and reports 完成！.
        Answering(Sub() f.Button9.PerformClick(), "OK")
        Assert.That(App.Worksheets.Cast(Of Excel.Worksheet).SelectMany(AddressOf Pictures), [Is].Empty)
        Assert.That(Messages, [Is].EqualTo({"请选择数据区域地址！", "完成！", "完成！"}))
    End Sub

    ''' <summary>包含字符串 matches by Like with "*" taken out; a sheet is listed once.</summary>
    <Test>
    Public Sub FilterAddsSheetsLikeTheText()
        Dim f = Open()
        f.TextBox1.Text = "e?2"
        f.Button1.PerformClick()
        f.Button1.PerformClick()
        Assert.That(f.ListBox2.Items, [Is].EqualTo({"Sheet2"}))
        ' Taking the "*" out leaves "S3", which no sheet name matches, and the selected Sheet2 is
        ' already listed, so the list stays as it was.
        f.TextBox1.Text = "S*3"
        f.ListBox1.SelectedIndex = 1
        f.Button1.PerformClick()
        Assert.That(f.ListBox2.Items, [Is].EqualTo({"Sheet2"}))
    End Sub
End Class
