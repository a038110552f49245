Public Class 注册

    ''' <summary>
    ''' Shows how many of the cishu trial uses are spent and how many are left, read from the
    ''' registry value that zhuceji counts. A missing value is 0; none left is shown as 0.
    ''' </summary>
    Private Sub 注册_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim used As Integer = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\suma", "cs", 0)
        Label2.Text = used
        Label4.Text = IIf(cishu - used >= 0, cishu - used, 0)
    End Sub
End Class
