''' <summary>
''' Checks that the ribbon delete button removes the pictures named Qrcode1 and 自动1 from the sheet
''' but leaves the one named Logo.
''' </summary>
Public Class BuildTests
    Inherits AddInTest

    <Test>
    Public Sub DeleteRemovesTheAddInsPicturesOnly()
        Dim sheet As Excel.Worksheet = App.ActiveSheet
        Dim blank = New Bitmap(10, 10)
        For Each name In {"Qrcode1", "自动1", "Logo"}
            sheet.Shapes.AddPicture(SaveTemp(blank), False, True, 0, 0, 10, 10).Name = name
        Next
        Answering(Sub() Ribbon.Button5.PerformClick())
        Assert.That(Pictures(sheet).Select(Function(p) p.Name), [Is].EqualTo({"Logo"}))
    End Sub
End Class
