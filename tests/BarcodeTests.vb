' 条形码: the form tiaoma (ribbon 条形码 → 生成) and the automatic barcode of 开启更新 (chufa).
Public Class BarcodeTests
    Inherits AddInTest

    ''' <summary>
    ''' Selecting A1:A3 while A3 is empty yields exactly two pictures, so the form makes no code for
    ''' an empty cell.
    ''' </summary>
    <Test>
    Public Sub FormPutsABarcodeRightOfEachFilledCell()
        Dim sheet As Excel.Worksheet = App.ActiveSheet
        sheet.Range("A1").Value = "A-001"
        sheet.Range("A2").Value = "A-002"
        sheet.Range("A1:A3").Select()
        Dim form = OpenForm()
        Answering(Sub() form.Button1.PerformClick(), "OK")
        Assert.That(Messages, [Is].EqualTo({"完成！"}))
        Dim pics = Pictures(sheet)
        Assert.That(pics.Count, [Is].EqualTo(2))
        ' Pictures come back in row order, so picture i-1 holds the text of row i and sits in
        ' column B of the same row.
        For i = 1 To 2
            Assert.That(Decode(pics(i - 1).Picture), [Is].EqualTo(sheet.Range("A" & i).Value))
            AssertCentred(pics(i - 1), sheet.Range("B" & i))
        Next
    End Sub

    <Test>
    Public Sub FormSkipsAndNamesATextCode128CannotHold()
        Dim sheet As Excel.Worksheet = App.ActiveSheet
        sheet.Range("A1").Value = "条码"
        sheet.Range("A2").Value = "B-1"
        sheet.Range("A1:A2").Select()
        Dim form = OpenForm()
        ' The only other change from the first test is ComboBox1 at index 1, and the picture is
        ' then expected in column C rather than column B.
        form.ComboBox1.SelectedIndex = 1
        Answering(Sub() form.Button1.PerformClick(), "OK")
        ' The text 条码 gets no picture, and the finish message starts with 完成！ and names that text,
        ' so one run reports both.
        Assert.That(Messages.Single(), Does.StartWith("完成！").And.Contains("条码"))
        Dim pic = Pictures(sheet).Single()
        Assert.That(Decode(pic.Picture), [Is].EqualTo("B-1"))
        AssertCentred(pic, sheet.Range("C2"))
    End Sub

    <Test>
    Public Sub FormStopsWithoutDataOrUsesLeft()
        Dim form = OpenForm()
        Answering(Sub() form.Button1.PerformClick(), "OK")
        Assert.That(Messages, [Is].EqualTo({"请选择有数据的区域"}))
        App.ActiveSheet.Range("A1").Value = "A-001"
        ' The first click stopped at the empty sheet; at 301 the second click stops on the trial
        ' instead, setting the title to 0 uses left and making no picture.
        TrialCount = 301
        Answering(Sub() form.Button1.PerformClick(), "OK")
        Assert.That(form.Text, [Is].EqualTo("使用次数还剩下0次，请尽快注册！"))
        Assert.That(Pictures(App.ActiveSheet), [Is].Empty)
    End Sub

    <Test>
    Public Sub AutoBarcodeFollowsItsSource()
        Dim sheet As Excel.Worksheet = App.ActiveSheet
        ' The two answers are the source cell A1 and the target cell C5; after A1 changes twice
        ' exactly one picture remains, holding the latest value.
        Answering(Sub() Ribbon.CheckBox4.PerformClick(), "A1", "C5")
        sheet.Range("A1").Value = "A-001"
        sheet.Range("A1").Value = "Z-9"
        Dim pic = Pictures(sheet).Single()
        Assert.That(Decode(pic.Picture), [Is].EqualTo("Z-9"))
        AssertCentred(pic, sheet.Range("C5"))
    End Sub

    ''' <summary>
    ''' Single fails the test unless exactly one tiaoma form is open after the click.
    ''' </summary>
    Private Shared Function OpenForm() As 速码工具.tiaoma
        Ribbon.Button4.PerformClick()
        Return Application.OpenForms.OfType(Of 速码工具.tiaoma)().Single()
    End Function

    ''' <summary>At the picture's own aspect ratio, as large as the cell holds, centred in it.</summary>
    Private Shared Sub AssertCentred(ByVal pic As Excel.Shape, ByVal cell As Excel.Range)
        Assert.That(pic.Left + pic.Width / 2, [Is].EqualTo(cell.Left + cell.Width / 2).Within(0.01))
        Assert.That(pic.Top + pic.Height / 2, [Is].EqualTo(cell.Top + cell.Height / 2).Within(0.01))
        Assert.That(pic.Width / pic.Height, [Is].EqualTo(pic.Picture.Width / pic.Picture.Height).Within(0.01))
        ' A minimum slack of zero means one pair of sides touches the cell and the other fits
        ' inside it; a 100×20 cell with a 40×20 picture leaves slacks of 60 and 0.
        Assert.That(Math.Min(cell.Width - pic.Width, cell.Height - pic.Height), [Is].EqualTo(0).Within(0.01))
    End Sub
End Class
