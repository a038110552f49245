Imports Microsoft.Office.Interop

Public Class 批量生成卡片
    ' The data table may lie on another sheet, so the picked Range is kept, not only its address.
    Dim table_rng As Excel.Range

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.WindowState = FormWindowState.Minimized
        Dim exp_rng As Excel.Range
        Try
            exp_rng = xlapp.InputBox("请选择【左上角第一个卡片】的整个区域:", "确定区域", Type:=8)
            exp_rng.Select()
            TextBox1.Text = Replace(xlapp.Selection.Address, "$", "")
            xlapp.ActiveSheet.range("a1").select()
        Catch
            MsgBox("请选择左上角第一个卡片区域！")
            Me.WindowState = FormWindowState.Normal
            Exit Sub
        End Try
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
        Dim exp_rng As Excel.Range
        Try
            exp_rng = xlapp.InputBox("请选择【左上角第一个卡片中，填入数据的单元格】:" & vbCrLf & "提示：多个单元格请按住Ctrl按数据源的列顺序选择！", "确定区域", Type:=8)
            exp_rng.Select()
            TextBox2.Text = Replace(xlapp.Selection.Address, "$", "")
            xlapp.ActiveSheet.range("a1").select()
        Catch
            MsgBox("请选择左上角第一个卡片中，填入数据的单元格！")
            Me.WindowState = FormWindowState.Normal
            Exit Sub
        End Try
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.WindowState = FormWindowState.Minimized
        Try
            ' Not selected: selecting a range on another sheet would make that sheet the active one,
            ' where the cards are then laid out.
            table_rng = xlapp.InputBox("请选择数据源区域:" & vbCrLf & "提示：每行生成一个卡片，各列顺序与填入数据的单元格相同！", "确定区域", Type:=8)
            TextBox3.Text = Replace(table_rng.Address, "$", "")
        Catch
            MsgBox("请选择数据源区域！")
            Me.WindowState = FormWindowState.Normal
            Exit Sub
        End Try
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ComboBox1.Text = "" Then
            MsgBox("请选择卡片间隔行数！")
        ElseIf ComboBox2.Text = "" Then
            MsgBox("请选择卡片间隔列数！")
        ElseIf ComboBox3.Text = "" Then
            MsgBox("请选择总共有多少列卡片！")
        ElseIf TextBox1.Text = "" Then
            MsgBox("请选择【左上角第一个卡片】区域")
        ElseIf TextBox2.Text = "" Then
            MsgBox("请选择【左上角第一个卡片】中，填入数据的单元格")
        ElseIf TextBox3.Text = "" Then
            MsgBox("请选择数据源区域")
        Else
            Me.Text = "批量生成卡片"
            ' 注册计数器
            zhuceji()
            If total_number = cishu + 200 Then
            Else
                If cishu - total_number >= 0 Then
                    Me.Text = "使用次数还剩下" & cishu - total_number & "次，请尽快注册！"
                Else
                    Me.Text = "使用次数还剩下0次，请尽快注册！"
                    Exit Sub
                End If
            End If

            ' Screen updating comes back on after the last card, or when an error stops the run.
            xlapp.ScreenUpdating = False
            Try
                Dim card_rng As Excel.Range
                card_rng = xlapp.ActiveSheet.range(TextBox1.Text)
                Dim card_rows, card_cols, line_rows, line_cols, col_cards As Int16
                card_rows = card_rng.Rows.Count
                card_cols = card_rng.Columns.Count
                line_rows = Convert.ToInt16(ComboBox1.Text)
                line_cols = Convert.ToInt16(ComboBox2.Text)
                col_cards = Convert.ToInt16(ComboBox3.Text)
                ' The data cells in the order they were picked; the n-th takes column n of the table.
                Dim addressarray = Split(TextBox2.Text, ",")
                Dim r_to, c_to As Int16
                ' Card k (one per table row) goes to card row k \ col_cards and card column k Mod
                ' col_cards, as 二维码卡片 places its codes.
                For k = 0 To table_rng.Rows.Count - 1
                    r_to = (k \ col_cards) * (card_rows + line_rows)
                    c_to = (k Mod col_cards) * (card_cols + line_cols)
                    If k > 0 Then
                        card_rng.Copy(card_rng.Offset(r_to, c_to))
                    End If
                    For n = 0 To UBound(addressarray)
                        xlapp.ActiveSheet.range(addressarray(n)).Offset(r_to, c_to).Value = table_rng.Cells(k + 1, n + 1).Value
                    Next
                Next
            Finally
                xlapp.ScreenUpdating = True
            End Try
            MsgBox("完成！")
        End If
    End Sub
End Class
