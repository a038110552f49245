' Builds a grid of QR-code pictures on the active Excel sheet, one per card, where cards repeat in
' fixed-size blocks separated by gap rows and columns. The user first picks the first card's data
' cells (Button3 into TextBox2) and its code cell or block (Button4 into TextBox3). Button7 then
' checks the form, deletes earlier card pictures and visits every card position in turn. For each
' position it joins that card's data with join_rng, renders it with Qrcoderdll_create and places
' it with export_add_pic. Every later card is found by offsetting the first card's cells by whole
' card sizes plus gaps, and Button9 removes the placed pictures by their name prefix.
Imports Microsoft.Office.Interop

Public Class 二维码卡片
    ''' <summary>
    ''' Checks the layout fields and both ranges in a fixed order, reports only the first empty one,
    ''' and then applies the usage counter before generating anything.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If ComboBox1.Text = "" Then
            MsgBox("请选择卡片间隔行数！")
        ElseIf ComboBox2.Text = "" Then
            MsgBox("请选择卡片间隔列数！")
        ElseIf ComboBox3.Text = "" Then
            MsgBox("请选择总共有多少列卡片！")
        ElseIf ComboBox6.Text = "" Then
            MsgBox("请选择【单个】卡片共几列！")
        ElseIf ComboBox7.Text = "" Then
            MsgBox("请选择【单个】卡片共几行！")
        ElseIf TextBox2.Text = "" Then
            MsgBox("请选择【左上角第一个卡片】区域")
        ElseIf TextBox3.Text = "" Then
            MsgBox("请选择【左上角第一个卡片】中，二维码存放区域")
        Else
            Me.Text = "二维码卡片案例"
            ' 注册计数器
            zhuceji()
            ' When total_number equals cishu + 200 the title is left alone and the run goes on.
            ' Otherwise the title shows cishu - total_number. Example: cishu 10 and total_number 7
            ' shows 3 and continues, while total_number 12 shows 0 and stops.
            If total_number = cishu + 200 Then
            Else
                If cishu - total_number >= 0 Then
                    Me.Text = "使用次数还剩下" & cishu - total_number & "次，请尽快注册！"
                Else
                    Me.Text = "使用次数还剩下0次，请尽快注册！"
                    Exit Sub
                End If
            End If

            ' Screen updating stays off for the whole loop and is turned back on after the last
            ' card, or when an error stops the run.
            xlapp.ScreenUpdating = False
            Try
                Dim card_rng As Excel.Range
                card_rng = xlapp.Union(xlapp.ActiveSheet.range(TextBox2.Text), xlapp.ActiveSheet.range(TextBox3.Text))
                If card_rng Is Nothing Then
                    MsgBox("请确认二维码存放区域位置是否在左上角第一个卡片中！！")
                End If
                '删除所有现存的二维码
                For Each sh In xlapp.ActiveSheet.shapes
                    If Strings.Left(sh.Name, 2) = "卡片" Then
                        sh.Delete()
                    End If
                Next
                '读取所有的变量
                Dim card_rows, card_cols, line_rows, line_cols, col_cards As Int16
                ' Convert.ToInt16 throws on non-numeric text; the exception leaves the Try after
                ' Finally has restored screen updating.
                card_rows = Convert.ToInt16(ComboBox7.Text)
                card_cols = Convert.ToInt16(ComboBox6.Text)
                line_rows = Convert.ToInt16(ComboBox1.Text)
                line_cols = Convert.ToInt16(ComboBox2.Text)
                col_cards = Convert.ToInt16(ComboBox3.Text)
                Dim data_address As String
                data_address = TextBox2.Text
                Dim qrcode_rng As Excel.Range
                ' Selecting the range and reading Selection back gives the code range as an
                ' Excel.Range object.
                xlapp.ActiveSheet.range(TextBox3.Text).select()
                ' Pictures are placed by offsetting the code cell chosen with Button4 (TextBox3). The
                ' data cells are read again inside join_rng from TextBox2.
                qrcode_rng = xlapp.Selection
                '计算二维码行列数
                Dim row_cards As Int16
                ' Counts how many card rows fit in the used range; adding one gap allows for the
                ' last card having no gap after it. Example: 17 used rows, 5-row cards and a 1-row
                ' gap give Floor(18 / 6) = 3.
                row_cards = Math.Floor((xlapp.ActiveSheet.usedrange.rows.count + line_rows) / (card_rows + line_rows))
                ''''用于循环生成二维码的时候的参数集合
                Dim msg As String
                Dim recode As String
                Dim qrcode_pic As Bitmap
                Dim rng_to As Excel.Range
                ' Seconds from 1970-01-01 to the local current time, computed once and passed
                ' unchanged to each export_add_pic call.
                recode = DateDiff("s", "1970-1-1 0:0:0", Now)
                For i = 0 To row_cards - 1
                    For j = 0 To col_cards - 1
                        ' The 空格 choice becomes a single space; any other separator text is used
                        ' as typed.
                        msg = join_rng(data_address, IIf(ComboBox5.Text = "空格", " ", ComboBox5.Text), i, j, card_rows, card_cols, line_rows, line_cols)
                        ' ComboBox4's index picks the error-correction level. The call uses
                        ' version -1 so QRCoder chooses the size, 15 pixels per module, black on
                        ' white, no icon and no quiet zone.
                        qrcode_pic = Qrcoderdll_create(msg, ComboBox4.SelectedIndex, -1, 15, Color.Black, Color.White, "", 15, 5, False)
                        ' Every picture is written under the user's Pictures folder, in the 二维码
                        ' subfolder that export_add_pic creates.
                        Dim pic_path As String = My.Computer.FileSystem.SpecialDirectories.MyPictures & "\"
                        Dim r_to As Int16 = 0, c_to As Int16 = 0
                        If qrcode_rng.Cells.Count > 1 Then
                            If i = 0 Then
                                r_to = 0
                            Else
                                ' A multi-cell code area steps by whole cards too. Example: 5-row cards,
                                ' 1-row gap, i = 1 gives 6. The first card (i = 0) is never offset.
                                r_to = i * (card_rows + line_rows)
                            End If
                            If j = 0 Then
                                c_to = 0
                            Else
                                c_to = j * (card_cols + line_cols)
                            End If
                            rng_to = qrcode_rng.Offset(r_to, c_to)
                        Else
                            ' A single code cell uses the same whole-card step as the multi-cell
                            ' branch.
                            rng_to = qrcode_rng.Offset(i * (card_rows + line_rows), j * (card_cols + line_cols))
                        End If
                        export_add_pic(pic_path, qrcode_pic, rng_to, recode)
                        ' The bitmap is already saved and inserted by now, so it can be released.
                        qrcode_pic.Dispose()
                    Next
                Next
            Finally
                xlapp.ScreenUpdating = True
            End Try
            MsgBox("完成！")
        End If
    End Sub

    ''' <summary>
    ''' Minimises the form so the user can pick cells on the sheet. InputBox with Type 8 returns a
    ''' Range, and a cancel ends in the Catch with the form restored. Dollar signs are removed so
    ''' the address can be offset and split later, and a Ctrl-selected multi-area range gives a
    ''' comma-separated address that join_rng splits.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.WindowState = FormWindowState.Minimized
        Dim exp_rng As Excel.Range
        Try
            exp_rng = xlapp.InputBox("请选择【左上角第一个卡片的数据区域】:" & vbCrLf & "提示：多个单元格请按住Ctrl按顺序选择！", "确定区域", Type:=8)
            exp_rng.Select()
            TextBox2.Text = Replace(xlapp.Selection.Address, "$", "")
            ' Moving the selection to A1 clears the picked range from view.
            xlapp.ActiveSheet.range("a1").select()
        Catch
            MsgBox("请选择左上角第一个卡片区域的数据源！")
            Me.WindowState = FormWindowState.Normal
            Exit Sub
        End Try
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Same picking flow as Button3, but for the code cell or block. A block makes each picture
    ''' span that whole block.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.WindowState = FormWindowState.Minimized
        Dim exp_rng As Excel.Range
        Try
            exp_rng = xlapp.InputBox("请选择左上角第一个卡片，存放二维码的区域:", "确定区域", Type:=8)
            exp_rng.Select()
            TextBox3.Text = Replace(xlapp.Selection.Address, "$", "")
            xlapp.ActiveSheet.range("a1").select()
        Catch
            MsgBox("请选择左上角第一个卡片，存放二维码的区域:")
            Me.WindowState = FormWindowState.Normal
            Exit Sub
        End Try
        Me.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Only indexes 0 to 3 are mapped, to levels L, M, Q and H. The icon overload is used only when
    ''' icon_path is not empty.
    ''' </summary>
    Public Function Qrcoderdll_create(ByVal msg As String, _
                                        ByVal corect_level_index As Int16, _
                                        ByVal version As Int16, _
                                        ByVal pixel As Int16, _
                                        ByVal forecolor As System.Drawing.Color, _
                                        ByVal backcolor As System.Drawing.Color, _
                                        ByVal icon_path As String, _
                                        ByVal icon_size As Int16, _
                                        ByVal icon_border As Int16, _
                                        ByVal white_edge As Boolean) As Bitmap
        Dim qrCodeData As QRCoder.QRCodeData = Nothing
        Dim qr_generator As QRCoder.QRCodeGenerator = New QRCoder.QRCodeGenerator
        Select Case corect_level_index
            Case 0
                qrCodeData = qr_generator.CreateQrCode(msg, QRCoder.QRCodeGenerator.ECCLevel.L, True, True, QRCoder.QRCodeGenerator.EciMode.Utf8, version)
            Case 1
                qrCodeData = qr_generator.CreateQrCode(msg, QRCoder.QRCodeGenerator.ECCLevel.M, True, True, QRCoder.QRCodeGenerator.EciMode.Utf8, version)
            Case 2
                qrCodeData = qr_generator.CreateQrCode(msg, QRCoder.QRCodeGenerator.ECCLevel.Q, True, True, QRCoder.QRCodeGenerator.EciMode.Utf8, version)
            Case 3
                qrCodeData = qr_generator.CreateQrCode(msg, QRCoder.QRCodeGenerator.ECCLevel.H, True, True, QRCoder.QRCodeGenerator.EciMode.Utf8, version)
        End Select
        Dim qrcode As QRCoder.QRCode = New QRCoder.QRCode(qrCodeData)
        Dim pic As Bitmap
        If icon_path <> "" Then
            Dim icon As Bitmap = New Bitmap(icon_path)
            pic = qrcode.GetGraphic(pixel, forecolor, backcolor, icon, icon_size, icon_border, white_edge)
        Else
            pic = qrcode.GetGraphic(pixel, forecolor, backcolor, white_edge)
        End If
        Return pic
    End Function
    ''' <summary>
    ''' Writes the bitmap as a temporary JPG named from the target address, inserts it over the
    ''' range minus the margin, then deletes the file. Example: range B3:C4 gives Qrcode-B3C4.jpg.
    ''' </summary>
    Public Sub export_add_pic(ByVal mypicture_path As String, ByVal qrcode_pic As Image, ByVal rng As Excel.Range, ByVal timestam As String)
        If Not System.IO.Directory.Exists(mypicture_path & "二维码") Then
            System.IO.Directory.CreateDirectory(mypicture_path & "二维码")
        Else
        End If
        Dim qrcode_path As String
        qrcode_path = mypicture_path & "二维码\\Qrcode-" & Replace(Replace(rng.Address, ":", ""), "$", "") & ".jpg"
        qrcode_pic.Save(qrcode_path)
        rng.Select()
        Dim rng_mark As Excel.Range
        rng_mark = xlapp.Selection
        Dim line_width As Int16
        ' A checked CheckBox3 means no margin, so the picture fills the range exactly; otherwise
        ' the margin comes from ComboBox8 as a whole number.
        If CheckBox3.Checked Then
            line_width = 0
        Else
            line_width = CShort(ComboBox8.Text)
        End If
        ' The picture is shrunk by the margin in total. Example: a 100 x 100 point cell with
        ' margin 20 gives an 80 x 80 picture, placed 10 points in from the cell's top and left
        ' edges.
        With xlapp.ActiveSheet.Shapes.AddPicture(qrcode_path, True, True, (rng_mark.Left + line_width / 2), (rng_mark.Top + line_width / 2), (rng_mark.Width - line_width), (rng_mark.Height - line_width))
            .Top = rng_mark.Top + line_width / 2
            .Left = rng_mark.Left + line_width / 2
            ' The 卡片Qrcode prefix plus the address is what Button7 and Button9 match when
            ' deleting.
            .Name = "卡片Qrcode" & Replace(rng.Address, "$", "")
        End With
        System.IO.File.Delete(qrcode_path)
    End Sub
    ''' <summary>
    ''' Splits the first card's data address on commas and shifts each area by x whole cards down
    ''' and y across. It appends each value after the separator, then drops the leading separator.
    ''' Example: "B2,D2", separator "-", x = 1, y = 0, 5-row cards and a 1-row gap read B8 and D8
    ''' and return "v1-v2".
    ''' </summary>
    Public Function join_rng(ByVal rngaddre As String, _
                        ByVal split_str As String, _
                        ByVal x As Int16, _
                        ByVal y As Int16, _
                        ByVal datarow As Int16, _
                        ByVal datacol As Int16, _
                        ByVal splitrow As Int16, _
                        ByVal splitcol As Int16) As String
        'x,y指的是i,j的数值，datarow,datacol代表二维码的行列数,splitrow，splitcol分别指间隔的行列数
        '如果拼接的数据超过一个单元格，此功能也可实现。扩大了使用范围！！！
        Dim result, lastresult As String
        result = ""
        lastresult = ""
        Dim addressarray = Split(rngaddre, ",")
        Dim r_to, c_to As Int16
        r_to = 0
        c_to = 0
        Try
            For Each addr In addressarray
                ' 选择的区域大于1个单元格时，根据偏移量选择二维码的内容
                xlapp.Range(addr).Select()
                Dim data_rng As Excel.Range
                data_rng = xlapp.Selection
                Dim mrng As Excel.Range
                If xlapp.Selection.cells.count > 1 Then
                    If x = 0 Then
                        r_to = 0
                    Else
                        r_to = x * (datarow + splitrow)
                    End If
                    If y = 0 Then
                        c_to = 0
                    Else
                        c_to = y * (datacol + splitcol)
                    End If

                    mrng = data_rng.Offset(r_to, c_to)
                    result = result & split_str & mrng.Value
                Else
                    mrng = data_rng.Offset(x * (datarow + splitrow), y * (datacol + splitcol))
                    result = result & split_str & mrng.Value
                End If
            Next
        Catch
            ' On any error the message is shown and whatever was joined so far is still returned.
            MsgBox("请检查输入数据是否正确！")
        End Try


        Try
            ' Removes one leading character, which is the separator. With an empty result the
            ' length is -1, Right raises an error and the Catch returns an empty string.
            lastresult = Microsoft.VisualBasic.Right(result, Len(result) - 1)
        Catch
            lastresult = ""
        End Try
        Return lastresult
    End Function
    ''' <summary>
    ''' Differs from join_rng in two ways. A multi-cell area steps back by its own extra rows and
    ''' columns; example: a 2-row area, x = 1 and 5 + 1 rows gives 6 - 1 = 5. The separator is added
    ''' only before non-blank values.
    ''' </summary>
    Public Function join_rng备份(ByVal rngaddre As String, _
                        ByVal split_str As String, _
                        ByVal x As Int16, _
                        ByVal y As Int16, _
                        ByVal datarow As Int16, _
                        ByVal datacol As Int16, _
                        ByVal splitrow As Int16, _
                        ByVal splitcol As Int16) As String
        'x,y指的是i,j的数值，datarow,datacol代表二维码的行列数,splitrow，splitcol分别指间隔的行列数
        '如果拼接的数据超过一个单元格，此功能也可实现。扩大了使用范围！！！
        Dim result, lastresult As String
        result = ""
        lastresult = ""
        Dim addressarray = Split(rngaddre, ",")
        Dim r_to, c_to As Int16
        r_to = 0
        c_to = 0
        Try
            For Each addr In addressarray
                ' 选择的区域大于1个单元格时，根据偏移量选择二维码的内容
                xlapp.Range(addr).Select()
                Dim data_rng As Excel.Range
                data_rng = xlapp.Selection
                Dim mrng As Excel.Range
                If xlapp.Selection.cells.count > 1 Then
                    If x = 0 Then
                        r_to = 0
                    Else
                        r_to = x * (datarow + splitrow) - (data_rng.Rows.Count - 1)
                    End If
                    If y = 0 Then
                        c_to = 0
                    Else
                        c_to = y * (datacol + splitcol) - (data_rng.Columns.Count - 1)
                    End If

                    mrng = data_rng.Offset(r_to, c_to)
                    result = result & IIf(Len(Trim(mrng.Value)) = 0, "", split_str) & mrng.Value
                Else
                    mrng = data_rng.Offset(x * (datarow + splitrow), y * (datacol + splitcol))
                    result = result & IIf(Len(Trim(mrng.Value)) = 0, "", split_str) & mrng.Value
                End If
            Next
        Catch
            MsgBox("请检查输入数据是否正确！")
        End Try


        Try
            lastresult = Microsoft.VisualBasic.Right(result, Len(result) - 1)
        Catch
            lastresult = ""
        End Try
        Return lastresult
    End Function

    ''' <summary>
    ''' Joins every cell of one range, skipping the separator before blank cells, and shows the
    ''' running text and each cell address in message boxes.
    ''' </summary>
    Public Function join_rng作废(ByVal rng As Excel.Range, ByVal split_str As String) As String
        Dim oneresult, lastresult As String
        oneresult = ""
        lastresult = ""
        For Each x In rng
            oneresult = oneresult & IIf(Len(Trim(x.Value)) = 0, "", split_str) & x.Value
            MsgBox(oneresult)
            MsgBox(x.address)
        Next x
        Try
            lastresult = Microsoft.VisualBasic.Right(oneresult, Len(oneresult) - 1)
        Catch
            lastresult = ""
        End Try
        Return lastresult
    End Function

    ''' <summary>
    ''' Starts with the second error level (M), the first separator entry and the margin controls
    ''' disabled, matching CheckBox3 being checked.
    ''' </summary>
    Private Sub 二维码卡片_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox4.SelectedIndex = 1
        ComboBox5.SelectedIndex = 0
        CheckBox3.Checked = True
        Label13.Enabled = False
        ComboBox8.Enabled = False
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim sh As Object
        For Each sh In xlapp.ActiveSheet.shapes
            If Strings.Left(sh.Name, 8) = "卡片Qrcode" Then
                sh.Delete()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens Form7 as a separate window kept above others.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim d As Form7 = New Form7
        d.Show()
        d.TopMost = True
    End Sub

    ''' <summary>
    ''' With one card column only column index 0 is ever generated, so the column gap and
    ''' single-card width are set to 0 and locked. Any other value clears them for the user to fill
    ''' in.
    ''' </summary>
    Private Sub ComboBox3_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedValueChanged
        If ComboBox3.Text = 1 Then
            ComboBox2.Text = 0
            ComboBox2.Enabled = False
            ComboBox6.Text = 0
            ComboBox6.Enabled = False
        Else
            ComboBox2.Text = ""
            ComboBox2.Enabled = True
            ComboBox6.Text = ""
            ComboBox6.Enabled = True
        End If
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The margin label and value are editable only while CheckBox3 is unchecked, which matches how
    ''' export_add_pic reads them.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked Then
            Label13.Enabled = False
            ComboBox8.Enabled = False
        Else
            Label13.Enabled = True
            ComboBox8.Enabled = True
        End If
    End Sub
End Class
