' 批量生成 (ribbon 批量生成 → form 批量生成): one code per selected row, beside it, also saved as a file.
Public Class BatchTests
    Inherits AddInTest

    Private Shared Function OpenForm() As 速码工具.批量生成
        Ribbon.Button2.PerformClick()
        Return Application.OpenForms.OfType(Of 速码工具.批量生成)().Single()
    End Function

    <Test>
    Public Sub MakesOneCodePerRowBesideIt()
        Dim sheet As Excel.Worksheet = App.ActiveSheet
        sheet.Range("A1").Value = "A" : sheet.Range("B1").Value = "1"
        sheet.Range("A2").Value = "B" : sheet.Range("B2").Value = "2"
        sheet.Range("A1:B2").Select()
        Dim form = OpenForm()
        Dim start = DateDiff("s", "1970-1-1 0:0:0", Now)
        Answering(Sub() form.Button1.PerformClick(), "No")
        Assert.That(Messages.Single(), Does.StartWith("所有二维码保存在以下路径"))
        Dim pics = Pictures(sheet)
        Assert.That(pics.Select(Function(p) p.Name), [Is].EqualTo({"QrcodeB1", "QrcodeB2"}))
        Assert.That(pics.Select(Function(p) p.Left), Has.All.EqualTo(sheet.Range("C1").Left))
        Assert.That(pics.Select(Function(p) Decode(p.Picture)), [Is].EqualTo({"A|1", "B|2"}))
        ' The run's folder is named by the seconds since 1970 when it started.
        Dim folder = My.Computer.FileSystem.SpecialDirectories.MyPictures & "\二维码\"
        Assert.That(Enumerable.Range(0, 3).Any(Function(d) IO.File.Exists(folder & (start + d) & "\001_1.jpg") AndAlso IO.File.Exists(folder & (start + d) & "\002_2.jpg")))
    End Sub

    <Test>
    Public Sub RefusesAnEmptySelectionOrAMissingLogo()
        Dim form = OpenForm()
        Answering(Sub() form.Button1.PerformClick(), "OK")
        App.ActiveSheet.Range("A1").Value = "A"
        form.CheckBox1.Checked = True
        Answering(Sub() form.Button1.PerformClick(), "OK")
        Assert.That(Messages, [Is].EqualTo({"请选择有数据的区域", "请选择logo图片！"}))
        Assert.That(App.ScreenUpdating)
        Assert.That(Pictures(App.ActiveSheet), [Is].Empty)
    End Sub

    ''' <summary>A logo picked and then unchecked is not drawn; one that can't be read stops the run with the screen on.</summary>
    <Test>
    Public Sub LogoIsDrawnOnlyWhenChecked()
        App.ActiveSheet.Range("Z100").Value = "A" ' far from the cells whose sizes other tests check
        App.ActiveSheet.Range("Z100").Select()
        Dim form = OpenForm()
        form.CheckBox1.Checked = True
        form.TextBox1.Text = RedLogo(40)
        form.CheckBox1.Checked = False
        Answering(Sub() form.Button1.PerformClick(), "No")
        Dim p As Bitmap = Pictures(App.ActiveSheet).Single().Picture, centre = p.GetPixel(p.Width \ 2, p.Height \ 2)
        Assert.That(centre.R - centre.G, [Is].LessThan(100), "a red centre")
        form.CheckBox1.Checked = True
        form.TextBox1.Text = IO.Path.GetTempFileName()
        Assert.Catch(Sub() form.Button1.PerformClick())
        Assert.That(App.ScreenUpdating)
    End Sub

    <Test>
    Public Sub DemoOpensItsWindow()
        OpenForm().Button2.PerformClick()
        Assert.That(Application.OpenForms.OfType(Of 速码工具.批量生成演示)().Single().PictureBox1.Image, [Is].Not.Null)
    End Sub
End Class
