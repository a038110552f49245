''' <summary>
''' Checks the single-code form: an empty text is refused with a message and no picture. Then the
''' typed text becomes one picture covering the selected B2 exactly, which decodes back to the same
''' text, and TrialCount ends at 1.
''' </summary>
Public Class SingleTests
    Inherits AddInTest

    <Test>
    Public Sub GenerateOnePutsTheTypedTextOverTheSelection()
        Dim sheet As Excel.Worksheet = App.ActiveSheet
        sheet.Range("B2").Select()
        Ribbon.Button1.PerformClick()
        Dim f = Application.OpenForms.OfType(Of 速码工具.单个生成)().Single()
        Answering(Sub() f.Button1.PerformClick(), "OK")
        Assert.That(Messages, [Is].EqualTo({"请输入二维码内容！"}))
        Assert.That(Pictures(sheet), [Is].Empty)

        f.TextBox1.Text = "https://example.com/测试"
        Answering(Sub() f.Button1.PerformClick())
        Dim p = Pictures(sheet).Single(), b2 = sheet.Range("B2")
        Assert.That({p.Left, p.Top, p.Width, p.Height}, [Is].EqualTo({b2.Left, b2.Top, b2.Width, b2.Height}))
        Assert.That(Decode(p.Picture), [Is].EqualTo("https://example.com/测试"))
        Assert.That(TrialCount, [Is].EqualTo(1))
    End Sub
End Class
