' 自动二维码 (ribbon 开启更新 1, its boxes and drop-downs): the code at 位置1 follows its data source.
Public Class AutoTests
    Inherits AddInTest

    <Test>
    Public Sub TheCodeFollowsItsSource()
        Dim sheet As Excel.Worksheet = App.ActiveSheet, cell = sheet.Range("C1")
        sheet.Range("A1:A2").Value = "b"
        Answering(Sub() Ribbon.CheckBox1.PerformClick(), "A1:A2", "C1")
        Ribbon.DropDown1.PerformSelect(5)
        Dim before = Pictures(sheet).Single()
        Assert.That(Decode(before.Picture), [Is].EqualTo("b|b"))
        sheet.Range("A1").Value = "a"
        Dim p = Pictures(sheet).Single()
        Assert.That(p, [Is].Not.SameAs(before))
        Assert.That(p.Name, Does.StartWith("自动1"))
        Assert.That({p.Left, p.Top, p.Width, p.Height}, [Is].EqualTo({cell.Left, cell.Top, cell.Width, cell.Height}).Within(0.01))
        Assert.That(Decode(p.Picture), [Is].EqualTo("a|b"))
    End Sub

    ''' <summary>A wrong address is refused; a data source left empty fails a drop-down change with the screen on.</summary>
    <Test>
    Public Sub AWrongAddressIsRefused()
        Answering(Sub() Ribbon.EditBox2.PerformTextChanged("A0"), "OK")
        Assert.That(Messages, [Is].EqualTo({"请输入正确的单元格地址！"}))
        Ribbon.EditBox2.PerformTextChanged("")
        Answering(Sub() Ribbon.CheckBox1.PerformClick(), Nothing, Nothing)
        Assert.Catch(Sub() Ribbon.DropDown1.PerformSelect(1))
        Assert.That(App.ScreenUpdating)
    End Sub
End Class
