''' <summary>
''' Batch-creates code pictures from the non-empty cells of the selection once the shared zhuceji
''' usage check lets the run go ahead. Each value goes through tiaoma_create, and the bitmap goes to
''' tiaoma_add_pic at the cell ComboBox1 columns to the right; values that throw are listed in the
''' closing message instead.
''' </summary>
Public Class tiaoma

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '检测 注册
        Me.Text = "批量生成条形码"
        zhuceji()
        ' With cishu 30 and total_number 28 the title shows 2 uses left; at 31 the click stops
        ' here.
        If total_number = cishu + 200 Then
            '注册好的用户直接使用
        Else
            If cishu - total_number >= 0 Then
                Me.Text = "使用次数还剩下" & cishu - total_number & "次，请尽快注册！"
            Else
                Me.Text = "使用次数还剩下0次，请尽快注册！"
                Exit Sub
            End If
        End If

        If TypeName(xlapp.Selection) <> "Range" Then Exit Sub
        If xlapp.WorksheetFunction.CountA(xlapp.Selection) = 0 Then
            MsgBox("请选择有数据的区域", MsgBoxStyle.OkOnly, "提示！")
            Exit Sub
        End If
        xlapp.ScreenUpdating = False '关闭屏幕刷新
        ' 放不进 CODE_128 的单元格，在结束提示中列出
        Dim shibai As String = ""
        Dim tiaoma_pic As Bitmap
        Dim rng_to As Microsoft.Office.Interop.Excel.Range
        ' 与已用区域相交，整列选择时只走有数据的行
        For Each rc In xlapp.Intersect(xlapp.Selection, xlapp.ActiveSheet.UsedRange)
            If Len(rc.Value) > 0 Then
                Try
                    ' A throw skips only this cell, so one bad value does not end the batch.
                    tiaoma_pic = tiaoma_create(rc.Value)
                Catch
                    shibai = shibai & vbCrLf & Replace(rc.Address, "$", "") & "：" & rc.Value
                    Continue For
                End Try
                ' 条形码放在数据右侧第 ComboBox1 列
                rng_to = rc.Offset(0, ComboBox1.Text)
                tiaoma_add_pic(tiaoma_pic, rng_to, Replace(rng_to.Address, "$", ""))
            End If
        Next
        xlapp.ScreenUpdating = True
        ' The heading is added only when some cell failed.
        If shibai <> "" Then shibai = vbCrLf & "以下单元格的内容无法生成条形码：" & shibai
        MsgBox("完成！" & shibai)
    End Sub

    Private Sub tiaoma_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' 默认放在数据右侧 1 列
        ComboBox1.SelectedIndex = 0
    End Sub
End Class
