''' <summary>
''' Checks that the 注册 form shows uses spent and left: from TrialCount 3 it shows 4 spent and 296
''' left.
''' </summary>
Public Class RegisterTests
    Inherits AddInTest

    <Test>
    Public Sub RegisterShowsUsesSpentAndLeft()
        TrialCount = 3
        Answering(Sub() Ribbon.Button3.PerformClick())
        Dim f = Application.OpenForms.OfType(Of 速码工具.注册)().Single()
        Assert.That({f.Label2.Text, f.Label4.Text}, [Is].EqualTo({"4", "296"}))
    End Sub
End Class
