' 填二维码 (ribbon 填二维码 → 二维码卡片): a code on every card, placed by offsetting the first card's.
Public Class CardTests
    Inherits AddInTest

    ''' <summary>Opens the form for 2 × 2 cards of 3 rows × 2 columns, 1 row and 1 column apart.</summary>
    Private Function Fill(ByVal data As String, ByVal area As String) As 速码工具.二维码卡片
        Ribbon.Button8.PerformClick()
        Dim f = Application.OpenForms.OfType(Of 速码工具.二维码卡片)().Single()
        f.ComboBox3.Text = "2"
        f.ComboBox6.Text = "2" : f.ComboBox7.Text = "3" : f.ComboBox1.Text = "1" : f.ComboBox2.Text = "1"
        Answering(Sub() f.Button3.PerformClick(), data)
        Answering(Sub() f.Button4.PerformClick(), area)
        Return f
    End Function

    <Test>
    Public Sub EachCardGetsItsCode()
        Dim sheet As Excel.Worksheet = App.ActiveSheet
        For Each k In {"00", "01", "10", "11"}
            Dim card = sheet.Range("A1").Offset(4 * Val(k(0)), 3 * Val(k(1)))
            card.Value = "x" & k
            card.Offset(2).Value = "y" & k
        Next
        Dim f = Fill("A1,A3", "B2")
        Answering(Sub() f.Button7.PerformClick(), "OK")
        For Each k In {"00", "01", "10", "11"}
            Dim cell = sheet.Range("B2").Offset(4 * Val(k(0)), 3 * Val(k(1)))
            Dim p = Pictures(sheet).Single(Function(s) s.Name = "卡片Qrcode" & cell.Address(False, False))
            Assert.That({p.Left, p.Top, p.Width, p.Height}, [Is].EqualTo({cell.Left, cell.Top, cell.Width, cell.Height}).Within(0.01))
            Assert.That(Decode(p.Picture), [Is].EqualTo("x" & k & ";y" & k))
        Next
        For Each name In {"卡片1", "Qrcode1"}
            sheet.Shapes.AddPicture(SaveTemp(New Bitmap(9, 9)), False, True, 0, 0, 9, 9).Name = name
        Next
        f.Button9.PerformClick()
        Assert.That(Pictures(sheet).Select(Function(p) p.Name), [Is].EqualTo({"卡片1", "Qrcode1"}))
        f.TextBox3.Text = ""
        Answering(Sub() f.Button7.PerformClick(), "OK")
        Assert.That(Messages, [Is].EqualTo({"完成！", "请选择【左上角第一个卡片】中，二维码存放区域"}))
        Assert.That(Pictures(sheet).Count, [Is].EqualTo(2))
    End Sub

    ''' <summary>
    ''' A code area of more cells steps by whole cards, as a single cell does; a
    ''' margin shrinks the picture by its width, centred in the area.
    ''' </summary>
    <Test>
    Public Sub AnAreaOfMoreCellsStepsByWholeCards()
        Dim sheet As Excel.Worksheet = App.ActiveSheet
        sheet.Range("A1:A7").Value = "x"
        Dim f = Fill("A1", "B2:C3")
        f.CheckBox3.Checked = False
        f.ComboBox8.Text = "10"
        Answering(Sub() f.Button7.PerformClick(), "OK")
        For Each a In {"B2:C3", "E2:F3", "B6:C7", "E6:F7"}
            Dim area = sheet.Range(a), p = Pictures(sheet).Single(Function(s) s.Name = "卡片Qrcode" & a)
            Assert.That({p.Left, p.Top, p.Width, p.Height}, [Is].EqualTo({area.Left + 5, area.Top + 5, area.Width - 10, area.Height - 10}).Within(0.01))
        Next
    End Sub
End Class
