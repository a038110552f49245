' 批量识别 (ribbon 批量识别 → form 识别二维码): reads the listed code images into cells from a start cell on.
Public Class RecognizeTests
    Inherits AddInTest

    Private Shared Function OpenForm(ParamArray files As String()) As 速码工具.识别二维码
        Ribbon.Button6.PerformClick()
        Dim form = Application.OpenForms.OfType(Of 速码工具.识别二维码)().Single()
        form.ListBox1.Items.AddRange(files) ' as a drop adds them
        Return form
    End Function

    <Test>
    Public Sub WritesEachFileAndItsTextFromTheStartCell()
        ' A fresh random folder keeps the test files of one run apart from those of any other.
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim files = {"a.png", "b.png", "c.txt"}.Select(Function(n) IO.Path.Combine(folder, n)).ToArray()
        Dim writer As New ZXing.BarcodeWriter With {.Format = ZXing.BarcodeFormat.QR_CODE}
        writer.Write("first").Save(files(0))
        writer.Write("second").Save(files(1))
        ' The text file is not an image, so its row gets 识别失败！ and the run goes on to finish.
        IO.File.WriteAllText(files(2), "no image")
        Dim form = OpenForm(files)
        Answering(Sub() form.Button6.PerformClick(), "B3")
        Answering(Sub() form.Button1.PerformClick(), "OK")
        ' Each row holds the file's path in the start column and the decoded text to its right, in
        ' list order from B3 down.
        Assert.That(App.ActiveSheet.Range("B3:C5").Value, [Is].EqualTo(New Object(,) {{files(0), "first"}, {files(1), "second"}, {files(2), "识别失败！"}}))
        Assert.That(Messages, [Is].EqualTo({"识别完成！"}))
    End Sub

    <Test>
    Public Sub CancelledStartCellStopsBeforeWriting()
        Dim form = OpenForm("a.png")
        Answering(Sub()
                      form.Button6.PerformClick()
                      form.Button6.PerformClick()
                      form.Button1.PerformClick()
                  End Sub, "B3", Nothing, "OK")
        Assert.That(Messages, [Is].EqualTo({"请选择识别结果存放区域！"}))
        Assert.That(App.WorksheetFunction.CountA(App.ActiveSheet.Cells), [Is].Zero)
    End Sub

    <Test>
    Public Sub DeleteButtonsActOnTheList()
        Dim form = OpenForm("a", "b", "c")
        form.ListBox1.SelectedIndex = 1
        ' Button3 removes only the selected item, and Button4 then empties the list.
        form.Button3.PerformClick()
        Assert.That(form.ListBox1.Items, [Is].EqualTo({"a", "c"}))
        form.Button4.PerformClick()
        Assert.That(form.ListBox1.Items, [Is].Empty)
    End Sub
End Class
