Imports Microsoft.Office.Tools.Ribbon

''' <summary>
''' Ribbon1 is the Excel ribbon for the add-in. Its buttons open the generator forms, some of them
''' only after a usage-count check. Its check boxes, edit boxes and drop-downs drive chufa, which
''' redraws QR codes and barcodes into cells chosen by the user. Shapes are named with fixed
''' prefixes so that later runs, or the delete button, can find and remove them by name.
''' </summary>
Public Class Ribbon1
    ''' <summary>
    ''' These Declare statements bind to the ANSI ("A") kernel32 entry points for INI-style profile
    ''' files, so .NET strings are marshalled as ANSI text.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Public Declare Function GetWindowsDirectory Lib "kernel32" Alias "GetWindowsDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Long) As Integer
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lplFilename As String) As Integer
    ''' <summary>
    ''' Writes one key=value pair under a section of a profile file through
    ''' WritePrivateProfileString and returns the API's success as a number.
    ''' </summary>
    Public Shared Function WriteOneString(ByVal section As String, ByVal key As String, ByVal value As String, ByVal filename As String) As Long


        Dim str As String
        Dim Ret As Boolean

        ''定义一串长度为1000的空字符串，用来赋值,一定要把字符串清空再写值，否则会出现全部显示后面的数值的情况,或显示不正常的情况
        str = New String(" ", 1000)
        ''写入键值
        str = value & Chr(0)
        ''WritePrivateProfileString 函数定义了ByVal lpString As String，所以需要为其赋予一变量
        Ret = WritePrivateProfileString(section, key, str, filename)
        ' The Integer result passes through the Boolean Ret before becoming Long, so success (any
        ' nonzero return) comes back as -1 and failure as 0.
        WriteOneString = Ret


    End Function
    ''' <summary>
    ''' Reads one key from a profile file. GetPrivateProfileString fills a preallocated
    ''' 1000-character buffer, and only the text before the first Chr(0) is kept. For example, the
    ''' value "abc" leaves "abc" followed by Chr(0) and padding, so n is 4 and the result is "abc".
    ''' </summary>
    Public Shared Function ReadOneString(ByVal section As String, ByVal key As String, ByVal Filename As String) As String
        Dim retLen As Long
        Dim n As Integer
        ''定义一字符串，用于获取键值
        Dim tmpStr As String
        ''定义一串长度为1000的空字符串，用来赋值
        tmpStr = New String(" ", 1000)
        ''定义一个默认值，用于默认值
        Dim def As String = ""
        ''这里就要用到win32 api GetPrivateProfileString 函数了，下边说一下函数参数的意义
        ''这个函数就有六个参数，下边分别介绍
        ''一、段名
        ''二、键名，即等号左边的文字
        ''三、默认数值，如果未找到对应的键值，那么就会返回默认数值
        ''四、是一个字符串缓冲区，该API找到对应的键名后，就会将相对应的数值赋值给它
        ''五、缓冲区最大容量，就是允许的最大字节数
        ''六、文件名，注意要包括完整路径
        retLen = GetPrivateProfileString(section, key, def, tmpStr, 1000, Filename)
        ' When the key is missing, the empty default is copied, so the buffer starts with Chr(0),
        ' n is 1 and the result is "".
        n = InStr(tmpStr, Chr(0))
        Return Trim(Left(tmpStr, n - 1))
    End Function

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles Button1.Click
        Dim f As New 单个生成
        f.Show()
        f.TopMost = True
    End Sub

    ''' <summary>
    ''' Before the 批量生成 form opens, zhuceji is called and the counters are compared. When
    ''' total_number equals cishu + 200, the check passes outright. Otherwise the form is blocked
    ''' when cishu - total_number is negative. For example, cishu 5 and total_number 10 give 10 ≠
    ''' 205 and 5 - 10 = -5, so the message shows and the sub exits.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles Button2.Click
        '次数判定类
        zhuceji()
        If total_number <> cishu + 200 Then
            If cishu - total_number < 0 Then
                MsgBox("使用次数还剩下0次，请尽快注册！")
                Exit Sub
            End If

        Else

        End If

        Dim f As New 批量生成
        f.Show()
        f.TopMost = True

    End Sub

    ''' <summary>
    ''' Applies the same usage-count gate as Button2 before it opens the 注册 form.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles Button3.Click
        '次数判定类
        zhuceji()
        If total_number <> cishu + 200 Then
            If cishu - total_number < 0 Then
                MsgBox("使用次数还剩下0次，请尽快注册！")
                Exit Sub
            End If

        Else

        End If

        Dim f As New 注册
        f.Show()
        f.TopMost = True
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs)

    End Sub

    ''' <summary>
    ''' Removes the shapes this add-in places on the active sheet, matched by name prefix: "Qrcode",
    ''' "卡片", "自动" (the automatic QR codes and barcode from chufa) and "条码". Other shapes are left
    ''' untouched.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles Button5.Click
        ''删除图片
        xlapp.ScreenUpdating = False
        ' The empty Catch swallows any error during deletion, so the line after it always turns
        ' screen updating back on.
        Try
            For Each sp As Microsoft.Office.Interop.Excel.Shape In xlapp.ActiveSheet.shapes
                If Left(sp.Name, 6) = "Qrcode" Then
                    sp.Delete()
                ElseIf Left(sp.Name, 2) = "卡片" Or Left(sp.Name, 2) = "自动" Then
                    sp.Delete()
                    ''条形码
                ElseIf Left(sp.Name, 2) = "条码" Then
                    sp.Delete()

                End If
            Next
        Catch

        End Try
        xlapp.ScreenUpdating = True
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles Button6.Click
        Dim f As New 识别二维码
        f.Show()
        f.TopMost = True
    End Sub

    Private Sub Ribbon1_Close(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Close
        ' Forces garbage collection around the final release, so that .NET wrappers still holding
        ' the Excel Application COM object are collected before and after its reference count is
        ' dropped.
        Try
            GC.Collect()
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(Globals.ThisAddIn.Application)
            GC.Collect()
        Catch

        End Try
    End Sub

    Private Sub Button7_Click_1(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles Button7.Click
        Dim f As New 多表生成
        f.Show()
        f.TopMost = True
    End Sub

    ''' <summary>
    ''' Applies the same usage-count gate as Button2 before it opens the 二维码卡片 form.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles Button8.Click
        '次数判定类
        zhuceji()
        If total_number <> cishu + 200 Then
            If cishu - total_number < 0 Then
                MsgBox("使用次数还剩下0次，请尽快注册！")
                Exit Sub
            End If

        Else

        End If

        Dim f As New 二维码卡片
        f.Show()
        f.TopMost = True
    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs)

        Dim f As New 二维码卡片
        f.Show()
    End Sub

    ''' <summary>
    ''' When the box becomes checked, two range pickers ask for the source cells and the target
    ''' cells of automatic QR code 1. Type:=8 makes Excel's InputBox return a Range. On Error Resume
    ''' Next lets a cancelled picker pass, leaving that edit box unchanged.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles CheckBox1.Click
        On Error Resume Next
        If CheckBox1.Checked = True Then
            Dim rng As Microsoft.Office.Interop.Excel.Range = xlapp.InputBox("请选择数据源区域1，支持ctrl多选！", Type:=8)
            If Not rng Is Nothing Then
                ' Addresses are stored without "$", so "$A$1:$B$2" becomes "A1:B2". Each
                ' assignment fires the edit box's TextChanged validation.
                Globals.Ribbons.Ribbon1.EditBox2.Text = Replace(rng.Address(), "$", "")
            End If
            Dim rng2 As Microsoft.Office.Interop.Excel.Range = xlapp.InputBox("请选择图形码存放区域1，支持合并单元格！", Type:=8)
            If Not rng2 Is Nothing Then
                ' The target is selected first and its address is then read back from Selection.
                rng2.Select()
                Globals.Ribbons.Ribbon1.EditBox1.Text = Replace(xlapp.Selection.Address(), "$", "")
                ''开启自动更新功能
            End If

        Else
        End If
    End Sub

    ''' <summary>
    ''' Same flow as CheckBox1, filling EditBox4 (source) and EditBox3 (target) for automatic QR
    ''' code 2.
    ''' </summary>
    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles CheckBox2.Click
        On Error Resume Next
        If CheckBox2.Checked = True Then
            Dim rng As Microsoft.Office.Interop.Excel.Range = xlapp.InputBox("请选择数据源区域2，支持ctrl多选！", Type:=8)
            If Not rng Is Nothing Then
                Globals.Ribbons.Ribbon1.EditBox4.Text = Replace(rng.Address(), "$", "")
            End If
            Dim rng2 As Microsoft.Office.Interop.Excel.Range = xlapp.InputBox("请选择二维码存放区域2，支持合并单元格！", Type:=8)
            If Not rng2 Is Nothing Then
                rng2.Select()
                Globals.Ribbons.Ribbon1.EditBox3.Text = Replace(xlapp.Selection.Address(), "$", "")
                ''开启自动更新功能
            End If

        Else
        End If
    End Sub

    ''' <summary>
    ''' Checks typed text by building a Range from it on the active sheet. An address Excel cannot
    ''' parse throws, and the Catch reports it. Empty text is accepted silently.
    ''' </summary>
    Private Sub EditBox1_TextChanged(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles EditBox1.TextChanged
        ''图形码存放区域1
        Try
            If Len(EditBox1.Text) <> 0 Then
                Dim rng As Microsoft.Office.Interop.Excel.Range = xlapp.Intersect(xlapp.Range(EditBox1.Text), xlapp.ActiveSheet.cells)

            Else
                Exit Sub
            End If
        Catch
            MsgBox("请输入正确的单元格地址！")
        End Try

    End Sub

    ''' <summary>
    ''' Same address check for data source 1.
    ''' </summary>
    Private Sub EditBox2_TextChanged(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles EditBox2.TextChanged
        ''数据源1
        Try
            If Len(EditBox2.Text) <> 0 Then
                Dim rng As Microsoft.Office.Interop.Excel.Range = xlapp.Intersect(xlapp.Range(EditBox2.Text), xlapp.ActiveSheet.cells)

            Else
                Exit Sub
            End If
        Catch
            MsgBox("请输入正确的单元格地址！")
        End Try

    End Sub

    ''' <summary>
    ''' Same address check for target area 2.
    ''' </summary>
    Private Sub EditBox3_TextChanged(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles EditBox3.TextChanged
        ''图形码存放区域2
        Try
            If Len(EditBox3.Text) <> 0 Then
                Dim rng As Microsoft.Office.Interop.Excel.Range = xlapp.Intersect(xlapp.Range(EditBox3.Text), xlapp.ActiveSheet.cells)

            Else
                Exit Sub
            End If
        Catch
            MsgBox("请输入正确的单元格地址！")
        End Try
    End Sub

    ''' <summary>
    ''' Same address check for data source 2.
    ''' </summary>
    Private Sub EditBox4_TextChanged(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles EditBox4.TextChanged
        ''数据源2
        Try
            If Len(EditBox4.Text) <> 0 Then
                Dim rng As Microsoft.Office.Interop.Excel.Range = xlapp.Intersect(xlapp.Range(EditBox4.Text), xlapp.ActiveSheet.cells)

            Else
                Exit Sub
            End If
        Catch
            MsgBox("请输入正确的单元格地址！")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same usage-count gate as Button2 before it opens the 批量生成卡片 form.
    ''' </summary>
    Private Sub Button9_Click_1(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles Button9.Click
        zhuceji()
        If total_number <> cishu + 200 Then
            If cishu - total_number < 0 Then
                MsgBox("使用次数还剩下0次，请尽快注册！")
                Exit Sub
            End If

        Else

        End If
        Dim f As New 批量生成卡片
        f.Show()
        f.TopMost = True
    End Sub

    ''' <summary>
    ''' Changing the separator, the size or the error-correction level regenerates every enabled
    ''' automatic code at once.
    ''' </summary>
    Private Sub DropDown1_SelectionChanged(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles DropDown1.SelectionChanged
        chufa()
    End Sub

    Private Sub DropDown2_SelectionChanged(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles DropDown2.SelectionChanged
        chufa()

    End Sub

    Private Sub DropDown3_SelectionChanged(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles DropDown3.SelectionChanged
        chufa()

    End Sub
    ''' <summary>
    ''' Regenerates the automatic codes for each enabled check box: 1 and 2 are QR codes, 4 is a
    ''' barcode. Settings are read from the drop-downs first and shared by all outputs. For each
    ''' output, the source cells are joined into text, the old shapes with that output's prefix are
    ''' deleted, and a new picture is placed over the target range. The usage check runs only after
    ''' drawing.
    ''' </summary>
    Sub chufa()

        ' Returns early when none of the three boxes is ticked, so that changing a drop-down alone
        ' draws nothing.
        If Globals.Ribbons.Ribbon1.CheckBox1.Checked = 0 And Globals.Ribbons.Ribbon1.CheckBox2.Checked = 0 And Globals.Ribbons.Ribbon1.CheckBox4.Checked = 0 Then Exit Sub
        xlapp.ScreenUpdating = False
        Try
            ''数据源1
            Dim split_str As String = getsplit_str(Globals.Ribbons.Ribbon1.DropDown1.Items(Globals.Ribbons.Ribbon1.DropDown1.SelectedItemIndex).Label)
            Dim correct_level As Short = 1
            ' Any label that getcorrectlevel does not recognise leaves the level at 1 (M).
            correct_level = getcorrectlevel(Globals.Ribbons.Ribbon1.DropDown3.Items(Globals.Ribbons.Ribbon1.DropDown3.SelectedItemIndex).Label)
            Dim qrsize As String
            ''获取选中的尺寸
            qrsize = Globals.Ribbons.Ribbon1.DropDown2.SelectedItem.Label
            Dim mypicture_path As String = My.Computer.FileSystem.SpecialDirectories.MyPictures & "\"

            Dim timestam As Long
            ' The seconds elapsed since the epoch value in the code, by the local clock. They are
            ' appended to file and shape names so that each refresh produces new names.
            timestam = DateDiff("s", "1970-1-1 0:0:0", Now)
            If Globals.Ribbons.Ribbon1.CheckBox1.Checked = True Then
                Dim rng As Microsoft.Office.Interop.Excel.Range = xlapp.Range(Trim(Globals.Ribbons.Ribbon1.EditBox2.Text))

                If Not rng Is Nothing Then
                    Dim qrmsg As String = ""
                    qrmsg = join_rng(rng.Address(), split_str)
                    ' The arguments mean: auto version (-1), 15 pixels per module, black on white,
                    ' no icon (so icon size 15 and border 5 have no effect), and 0, which converts
                    ' to False for white_edge.
                    Dim qrcode_pic As System.Drawing.Bitmap = Qrcoderdll_create(qrmsg, correct_level, -1, 15, System.Drawing.Color.Black, System.Drawing.Color.White, "", 15, 5, 0)

                    ''添加图片

                    Dim rng2 As Microsoft.Office.Interop.Excel.Range = xlapp.Range(Globals.Ribbons.Ribbon1.EditBox1.Text)
                    ''清除已有的所有_图片
                    For Each sp As Object In xlapp.ActiveSheet.shapes
                        ' The previous picture for output 1 is found by the "自动1" prefix that
                        ' export_add_pic puts into its shape name.
                        If Left(sp.Name, 3) = "自动1" Then
                            sp.Delete()
                        End If
                    Next
                    export_add_pic(qrsize, mypicture_path, qrcode_pic, rng2, timestam, "自动1")
                    qrcode_pic.Dispose()
                End If
            End If
            ''数据源2
            If Globals.Ribbons.Ribbon1.CheckBox2.Checked = True Then
                Dim rng As Microsoft.Office.Interop.Excel.Range = xlapp.Range(Trim(Globals.Ribbons.Ribbon1.EditBox4.Text))
                If Not rng Is Nothing Then
                    Dim qrmsg As String = ""
                    qrmsg = join_rng(rng.Address(), split_str)
                    Dim qrcode_pic As System.Drawing.Bitmap = Qrcoderdll_create(qrmsg, correct_level, -1, 15, System.Drawing.Color.Black, System.Drawing.Color.White, "", 15, 5, 0)

                    ''添加图片

                    Dim rng2 As Microsoft.Office.Interop.Excel.Range = xlapp.Range(Globals.Ribbons.Ribbon1.EditBox3.Text)
                    ''清除已有的所有_图片
                    For Each sp As Object In xlapp.ActiveSheet.shapes
                        If Left(sp.Name, 3) = "自动2" Then
                            sp.Delete()
                        End If
                    Next
                    export_add_pic(qrsize, mypicture_path, qrcode_pic, rng2, timestam, "自动2")
                    qrcode_pic.Dispose()
                End If
            End If
            ''条形码
            If Globals.Ribbons.Ribbon1.CheckBox4.Checked = True Then
                Dim rng As Microsoft.Office.Interop.Excel.Range = xlapp.Range(Trim(Globals.Ribbons.Ribbon1.EditBox8.Text))
                If Not rng Is Nothing Then
                    Dim tmmsg As String = ""
                    tmmsg = join_rng(rng.Address(), split_str)
                    Dim rng2 As Microsoft.Office.Interop.Excel.Range = xlapp.Range(Globals.Ribbons.Ribbon1.EditBox7.Text)
                    ''清除已有的自动条形码（批量生成的 "条码" 图片保留）
                    For Each sp As Object In xlapp.ActiveSheet.shapes
                        If Left(sp.Name, 4) = "条码自动" Then
                            sp.Delete()
                        End If
                    Next
                    Dim tiaoma_pic As System.Drawing.Bitmap = tiaoma_create(tmmsg)
                    ' The barcode uses its own creation and placement helpers; its shape name is
                    ' built from "自动" plus the timestamp.
                    tiaoma_add_pic(tiaoma_pic, rng2, "自动" & timestam)
                    tiaoma_pic.Dispose()
                End If
            End If
        Finally
            ' Runs even when generation throws, so Excel's screen never stays frozen.
            xlapp.ScreenUpdating = True
        End Try

        ''次数判定类
        If Globals.Ribbons.Ribbon1.CheckBox1.Checked = True Or Globals.Ribbons.Ribbon1.CheckBox2.Checked = True Or Globals.Ribbons.Ribbon1.CheckBox4.Checked = True Then

            zhuceji()
            If total_number <> cishu + 200 Then
                If cishu - total_number < 0 Then
                    MsgBox("试用次数已用完，如需继续使用，请联系作者注册！")
                    Exit Sub
                End If

            Else

            End If

        Else

        End If
        ''次数判定类
    End Sub
    ''' <summary>
    ''' Writes the image to a "二维码" folder under My Pictures, inserts it as a shape at the range's
    ''' top-left corner, and then deletes the file. SaveWithDocument = True keeps a copy of the
    ''' image in the workbook.
    ''' </summary>
    Sub export_add_pic(ByVal qrsize As String, ByVal mypicture_path As String, ByVal qrcode_pic As System.Drawing.Image, ByVal rng As Microsoft.Office.Interop.Excel.Range, ByVal timestam As String, ByVal qrnum As String)
        If System.IO.Directory.Exists(mypicture_path & "二维码") = False Then
            '不存在创建文件夹
            System.IO.Directory.CreateDirectory(mypicture_path & "二维码")
        Else

        End If

        ' For example, qrnum "自动1" and timestam 1000 give the file "自动11000.jpg" in that folder.
        mypicture_path = mypicture_path & "二维码\" & qrnum & timestam & ".jpg"

        qrcode_pic.Save(mypicture_path)
        Dim sps As Microsoft.Office.Interop.Excel.Shape
        ' "自适配" stretches the picture to the target range's width and height, which covers merged
        ' cells. Any other label is read with Val as a square side in points: "80" gives 80×80,
        ' and text Val cannot read gives 0.
        If qrsize = "自适配" Then
            sps = xlapp.ActiveSheet.Shapes.AddPicture(mypicture_path, True, True, rng.Left, rng.Top, rng.Width, rng.Height)
        Else
            sps = xlapp.ActiveSheet.Shapes.AddPicture(mypicture_path, True, True, rng.Left, rng.Top, Val(qrsize), Val(qrsize))
        End If
        System.IO.File.Delete(mypicture_path)
        ' Because the shape name starts with qrnum, chufa's prefix test can find it on the next
        ' refresh.
        sps.Name = qrnum & timestam & ".jpg"
    End Sub
    ''' <summary>
    ''' Maps the drop-down label to the index Qrcoderdll_create expects: L=0, M=1, Q=2, H=3. Unknown
    ''' labels give 1.
    ''' </summary>
    Function getcorrectlevel(ByVal strr As String) As Short
        Dim correct_level As Short = 1


        Select Case strr
            Case "L7%"
                correct_level = 0
            Case "M15%"
                correct_level = 1
            Case "Q25%"
                correct_level = 2
            Case "H30%"
                correct_level = 3
        End Select
        Return correct_level
    End Function
    ''' <summary>
    ''' Turns the separator label into the actual text. "换行符" becomes CRLF, "" or "无" becomes
    ''' nothing, "空格" becomes a space, and any other label, such as "-", is used literally.
    ''' </summary>
    Function getsplit_str(ByVal strr As String) As String
        If strr = "换行符" Then
            Return vbCrLf
        ElseIf strr = "" Or strr = "无" Then
            Return ""
        ElseIf strr = "空格" Then
            Return " "

        Else
            Return strr

        End If
    End Function
    ''' <summary>
    ''' Concatenates the non-empty cell values of the address on the active sheet, area by area for
    ''' comma-separated multi-area addresses. A separator is added before every value and the
    ''' leading one is removed at the end. For example, cells "a", "" and "b" with "," build ",a,b",
    ''' which returns "a,b". If every cell is empty, the result is "".
    ''' </summary>
    Function join_rng(ByVal rngaddre As String, ByVal split_str As String) As String

        Dim strName As String = ""
        Dim strNameed As String = ""
        For Each rngc In xlapp.ActiveSheet.Range(rngaddre)
            If Len(rngc.value) > 0 Then
                strName = strName & split_str & rngc.Value
            Else
            End If
        Next
        ' The Len check matters because with no separator there is nothing to strip, and the text
        ' must not be altered.
        If Len(split_str) > 0 AndAlso Left(strName, Len(split_str)) = split_str Then

            strNameed = Mid(strName, Len(split_str) + 1)
        Else
            strNameed = strName
        End If
        Return strNameed
    End Function
    ''' <summary>
    ''' Builds a QR code with QRCoder. The text is encoded as UTF-8 with forced UTF-8, a BOM and
    ''' UTF-8 ECI, so Chinese text survives. The correction index selects ECCLevel L, M, Q or H.
    ''' </summary>
    Function Qrcoderdll_create(ByVal msg As String, ByVal corect_level_index As Short, ByVal version As Short, ByVal pixel As Short, ByVal forecolor As System.Drawing.Color, ByVal backcolor As System.Drawing.Color, ByVal icon_path As String, ByVal icon_size As Short, ByVal icon_border As Short, ByVal white_edge As Boolean) As System.Drawing.Bitmap
        ''纠错等级
        Dim qrCodeGene As New QRCoder.QRCodeGenerator
        Dim qrCodeData As QRCoder.QRCodeData = Nothing

        Select Case corect_level_index
            Case 0
                qrCodeData = qrCodeGene.CreateQrCode(msg, QRCoder.QRCodeGenerator.ECCLevel.L, True, True, QRCoder.QRCodeGenerator.EciMode.Utf8, version)
            Case 1
                qrCodeData = qrCodeGene.CreateQrCode(msg, QRCoder.QRCodeGenerator.ECCLevel.M, True, True, QRCoder.QRCodeGenerator.EciMode.Utf8, version)
            Case 2
                qrCodeData = qrCodeGene.CreateQrCode(msg, QRCoder.QRCodeGenerator.ECCLevel.Q, True, True, QRCoder.QRCodeGenerator.EciMode.Utf8, version)
            Case 3
                qrCodeData = qrCodeGene.CreateQrCode(msg, QRCoder.QRCodeGenerator.ECCLevel.H, True, True, QRCoder.QRCodeGenerator.EciMode.Utf8, version)
        End Select

        Dim qrCode As New QRCoder.QRCode(qrCodeData)
        Dim qrCodeImage As System.Drawing.Bitmap
        ' A non-empty icon_path loads that image and draws it in the centre at icon_size percent
        ' with icon_border; otherwise a plain code is drawn.
        If icon_path <> "" Then
            Dim icon As New System.Drawing.Bitmap(icon_path)  '头像
            qrCodeImage = qrCode.GetGraphic(pixel, forecolor, backcolor, icon, icon_size, icon_border, white_edge)
        Else
            qrCodeImage = qrCode.GetGraphic(pixel, forecolor, backcolor, white_edge)
        End If

        Return qrCodeImage
    End Function

    ''' <summary>
    ''' Same picker flow as CheckBox1, filling EditBox8 (barcode source) and EditBox7 (barcode cell)
    ''' for the automatic barcode.
    ''' </summary>
    Private Sub CheckBox4_Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles CheckBox4.Click
        On Error Resume Next
        If CheckBox4.Checked = True Then
            Dim rng As Microsoft.Office.Interop.Excel.Range = xlapp.InputBox("请选择数据源区域，支持ctrl多选！", Type:=8)
            If Not rng Is Nothing Then
                Globals.Ribbons.Ribbon1.EditBox8.Text = Replace(rng.Address(), "$", "")
            End If
            Dim rng2 As Microsoft.Office.Interop.Excel.Range = xlapp.InputBox("请选择条形码存放的单元格，默认居中放置！", Type:=8)
            If Not rng2 Is Nothing Then
                rng2.Select()
                Globals.Ribbons.Ribbon1.EditBox7.Text = Replace(xlapp.Selection.Address(), "$", "")
                ''开启自动更新功能
            End If

        Else
        End If
    End Sub

    Private Sub Button4_Click_1(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles Button4.Click
        Dim f As New tiaoma
        f.Show()
        f.TopMost = True
    End Sub
End Class
