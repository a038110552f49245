''' <summary>
''' Drives the card layout form end to end: the labelled template on the first sheet is copied once
''' for each data row on Sheet2, with the chosen cells filled from that row. Then 二维码卡片 puts a code
''' on each card. The other tests check that missing input stops the form without counting a use,
''' that a gap which is not a number throws with screen updating back on, and that a spent trial
''' lays out nothing.
''' </summary>
Public Class CardLayoutTests
    Inherits AddInTest

    <Test>
    Public Sub LaysOutCardsThatTheQrCardFormFills()
        Dim sheet As Excel.Worksheet = App.Worksheets(1), data As Excel.Worksheet = App.Worksheets(2)
        sheet.Range("A1").Value = "姓名" : sheet.Range("A2").Value = "编号" : sheet.Range("A3").Value = "二维码"
        ' A3 stands in for the card's border: 二维码卡片 counts card rows from the used range, which in the stand-in is values only.
        For Each row In {({"A1", "张三", "001"}), ({"A2", "李四", "002"}), ({"A3", "王五", "003"})}
            data.Range(row(0)).Value = row(1) : data.Range(row(0)).Offset(0, 1).Value = row(2)
        Next
        Dim f = OpenForm()
        ' With these values the cards go two across. The second card starts at D1, three columns
        ' from A1 (two wide plus one gap). The third starts at A5, four rows down (three tall plus
        ' one gap).
        f.ComboBox1.Text = "1" : f.ComboBox2.Text = "1" : f.ComboBox3.Text = "2"
        Answering(Sub()
                      f.Button1.PerformClick() : f.Button2.PerformClick() : f.Button3.PerformClick() : f.Button4.PerformClick()
                  End Sub, "A1:B3", "B1,B2", "Sheet2!A1:B3", "OK")
        Assert.That(Messages, [Is].EqualTo({"完成！"}))
        ' One finished layout takes a single use off 300, leaving 299.
        Assert.That(f.Text, [Is].EqualTo("使用次数还剩下299次，请尽快注册！"))
        For Each card In {({"A1", "张三", "001"}), ({"D1", "李四", "002"}), ({"A5", "王五", "003"})}
            Assert.That(sheet.Range(card(0)).Resize(3, 2).Value, [Is].EqualTo(New Object(,) {{"姓名", card(1)}, {"编号", card(2)}, {"二维码", Nothing}}))
        Next
        ' 15 non-empty cells means three cards of three labels and two values each; the cell
        ' beside 二维码 stays empty.
        Assert.That(App.WorksheetFunction.CountA(sheet.Cells), [Is].EqualTo(15))

        Answering(Sub() Ribbon.Button8.PerformClick())
        Dim q = Application.OpenForms.OfType(Of 速码工具.二维码卡片)().Single()
        q.ComboBox3.Text = "2" : q.ComboBox1.Text = "1" : q.ComboBox2.Text = "1" : q.ComboBox6.Text = "2" : q.ComboBox7.Text = "3"
        ' The answers are the cells B1,B2, whose values are joined with ";", and A3:B3 as the code
        ' area of the first card.
        Answering(Sub()
                      q.Button3.PerformClick() : q.Button4.PerformClick() : q.Button7.PerformClick()
                  End Sub, "B1,B2", "A3:B3", "OK")
        ' 二维码卡片 codes every slot of the used range's card rows, the empty fourth one too.
        Assert.That(Pictures(sheet).Select(Function(p) Decode(p.Picture)).Take(3), [Is].EqualTo({"张三;001", "李四;002", "王五;003"}))
    End Sub

    ''' <summary>Missing input stops before the count; a gap that is not a number fails with the screen on.</summary>
    <Test>
    Public Sub MissingInputStopsBeforeTheCount()
        Dim f = OpenForm()
        ' Cancelling the data prompt must leave the form in its normal window state.
        Answering(Sub() f.Button3.PerformClick(), Nothing, "OK")
        Assert.That(f.WindowState, [Is].EqualTo(FormWindowState.Normal))
        Answering(Sub() f.Button4.PerformClick(), "OK")
        Assert.That(Messages, [Is].EqualTo({"请选择数据源区域！", "请选择卡片间隔行数！"}))
        ' After both stops TrialCount is still 1.
        Assert.That(TrialCount, [Is].EqualTo(1))
        ' "a" is not a number, so the run that follows must throw, and screen updating must still
        ' be on afterwards.
        f.ComboBox1.Text = "a" : f.ComboBox2.Text = "0" : f.ComboBox3.Text = "1"
        Answering(Sub()
                      f.Button1.PerformClick() : f.Button2.PerformClick() : f.Button3.PerformClick()
                  End Sub, "A1", "A1", "A1")
        Assert.Catch(Sub() f.Button4.PerformClick())
        Assert.That(App.ScreenUpdating)
    End Sub

    <Test>
    Public Sub SpentTrialLaysOutNothing()
        ' At 300 the form still opens, but its own check refuses the run: the title shows 0 left
        ' and A1 of the first sheet stays empty.
        TrialCount = 300
        App.Worksheets(2).Range("A1").Value = "张三"
        Dim f = OpenForm()
        f.ComboBox1.Text = "0" : f.ComboBox2.Text = "0" : f.ComboBox3.Text = "2"
        Answering(Sub()
                      f.Button1.PerformClick() : f.Button2.PerformClick() : f.Button3.PerformClick() : f.Button4.PerformClick()
                  End Sub, "A1", "A1", "Sheet2!A1", "OK")
        Assert.That(Messages, [Is].EqualTo({"试用次数已结束，请联系作者注册正版！"}))
        Assert.That(f.Text, [Is].EqualTo("使用次数还剩下0次，请尽快注册！"))
        Assert.That(App.Worksheets(1).Range("A1").Value, [Is].Null)
    End Sub

    Private Function OpenForm() As 速码工具.批量生成卡片
        Answering(Sub() Ribbon.Button9.PerformClick())
        Return Application.OpenForms.OfType(Of 速码工具.批量生成卡片)().Single()
    End Function
End Class
