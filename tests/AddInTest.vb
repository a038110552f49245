' Starts the add-in once in the Excel stand-in, as VSTO starts it, and answers its dialogs as a user would.
Imports System.Reflection

Public MustInherit Class AddInTest
    Protected Shared App As Excel.Application
    Protected Shared Ribbon As 速码工具.Ribbon1
    ''' <summary>The texts of the message boxes answered so far in this test.</summary>
    Protected Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of String)

    <SetUp>
    Public Sub StartAndReset()
        If App Is Nothing Then
            App = New Excel.Application()
            Dim factory As New Microsoft.Office.Tools.Excel.ApplicationFactory(App)
            Dim entry As Microsoft.Office.Tools.IEntryPoint = New 速码工具.ThisAddIn(factory, factory)
            entry.Initialize()
            entry.FinishInitialization()
            entry.OnStartup()
            Ribbon = 速码工具.Globals.Ribbons.Ribbon1
        End If
        TrialCount = Nothing
        Messages.Clear()
        For Each check In {Ribbon.CheckBox1, Ribbon.CheckBox2, Ribbon.CheckBox4}
            check.Checked = False
        Next
        For Each sheet As Excel.Worksheet In App.Worksheets
            sheet.Visible = Excel.XlSheetVisibility.xlSheetVisible
            sheet.UsedRange.Value = Nothing
            For Each shape As Excel.Shape In sheet.Shapes
                shape.Delete()
            Next
        Next
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Close()
        Next
        App.Worksheets(1).Range("A1").Select()
    End Sub

    ''' <summary>The registry value that zhuceji counts; Nothing removes it, as on a fresh machine.</summary>
    Protected Shared Property TrialCount As Object
        Get
            Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\suma", "cs", Nothing)
        End Get
        Set(value As Object)
            Using key = My.Computer.Registry.CurrentUser.CreateSubKey("Software\VB and VBA Program Settings\suma")
                If value Is Nothing Then key.DeleteValue("cs", False) Else key.SetValue("cs", value, Microsoft.Win32.RegistryValueKind.DWord)
            End Using
        End Set
    End Property

    ''' <summary>
    ''' Runs the action while a user answers each dialog that opens, in turn: a message box with the
    ''' button named ("OK", "Yes", "No"), an InputBox by typing the address given (Nothing: Cancel).
    ''' </summary>
    Protected Sub Answering(ByVal action As Action, ParamArray answers As String())
        For Each answer In answers
            Me.Answers.Enqueue(answer)
        Next
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub() AnswerOpenDialog()
            timer.Start()
            action()
        End Using
        Assert.That(Me.Answers, [Is].Empty, "dialogs that never opened")
    End Sub

    Private Sub AnswerOpenDialog()
        Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing Then Return
        Assert.That(Answers, [Is].Not.Empty, "an unexpected dialog: " & dialog.Text)
        Dim answer = Answers.Dequeue()
        If dialog.GetType().Name = "InputBoxDialog" Then
            dialog.Controls.OfType(Of TextBox)().Single().Text = answer
            dialog.DialogResult = If(answer Is Nothing, DialogResult.Cancel, DialogResult.OK)
        Else
            Messages.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)))
            dialog.DialogResult = [Enum].Parse(GetType(DialogResult), answer)
        End If
    End Sub

    ''' <summary>The text a picture's code holds (ZXing), without the byte-order mark QRCoder is asked for.</summary>
    Protected Shared Function Decode(ByVal picture As Image) As String
        Dim reader As New ZXing.BarcodeReader()
        reader.Options.CharacterSet = "UTF-8"
        Dim result = reader.Decode(New Bitmap(picture))
        Return If(result Is Nothing, Nothing, result.Text.TrimStart(ChrW(&HFEFF)))
    End Function

    Protected Shared Function SaveTemp(ByVal picture As Image) As String
        Dim file = IO.Path.GetTempFileName()
        picture.Save(file)
        Return file
    End Function

    ''' <summary>A PNG file of a red square, side pixels wide, to pick as a logo.</summary>
    Protected Shared Function RedLogo(ByVal side As Integer) As String
        Dim logo = IO.Path.GetTempFileName()
        Using red As New Bitmap(side, side), g = Graphics.FromImage(red)
            g.Clear(Color.Red)
            red.Save(logo, Imaging.ImageFormat.Png)
        End Using
        Return logo
    End Function

    Protected Shared Function Pictures(ByVal sheet As Excel.Worksheet) As List(Of Excel.Shape)
        Return sheet.Shapes.Cast(Of Excel.Shape)().ToList()
    End Function
End Class
