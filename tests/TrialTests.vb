' The trial: each counted use adds one to cs; past cishu (300) 注册 opens instead.
Public Class TrialTests
    Inherits AddInTest

    <Test>
    Public Sub TheUseAfterTheLastOpens注册()
        TrialCount = 300
        Ribbon.Button8.PerformClick()
        Assert.That(TrialCount, [Is].EqualTo(301))
        Answering(Sub() Ribbon.Button8.PerformClick(), "OK", "OK")
        Assert.That(Messages, [Is].EqualTo({"试用次数已结束，请联系作者注册正版！", "使用次数还剩下0次，请尽快注册！"}))
        Assert.That(Application.OpenForms.OfType(Of 速码工具.二维码卡片)().Count(), [Is].EqualTo(1))
        Assert.That(Application.OpenForms.OfType(Of 速码工具.注册)().Single().Label4.Text, [Is].EqualTo("0"))
        Assert.That(TrialCount, [Is].EqualTo(301))
    End Sub

    ''' <summary>A form's own count stops its job before anything is checked or made.</summary>
    <Test>
    Public Sub AFormStopsAfterTheTrial()
        TrialCount = 301
        Ribbon.Button7.PerformClick()
        Dim f = Application.OpenForms.OfType(Of 速码工具.多表生成)().Single()
        Answering(Sub() f.Button7.PerformClick(), "OK")
        Assert.That(Messages, [Is].EqualTo({"试用次数已结束，请联系作者注册正版！"}))
        Assert.That(f.Text, [Is].EqualTo("使用次数还剩下0次，请尽快注册！"))
    End Sub
End Class
