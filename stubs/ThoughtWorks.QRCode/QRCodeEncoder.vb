' Replacement for ThoughtWorks.QRCode's encoder, which no registry serves: the same members, the encoding
' itself handed on to QRCoder.
Namespace ThoughtWorks.QRCode.Codec
    Public Class QRCodeEncoder
        Public Enum ENCODE_MODE
            ALPHA_NUMERIC
            NUMERIC
            [BYTE]
        End Enum

        Public Enum ERROR_CORRECTION
            L
            M
            Q
            H
        End Enum

        ''' <summary>Pixels per module.</summary>
        Public Property QRCodeScale As Integer = 4
        ''' <summary>1 to 40; 0 takes the smallest version that fits.</summary>
        Public Property QRCodeVersion As Integer = 7
        ''' <summary>QRCoder picks the most compact mode for the bytes, which reads back the same.</summary>
        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION = ERROR_CORRECTION.M
        Public Property QRCodeForegroundColor As Color = Color.Black
        Public Property QRCodeBackgroundColor As Color = Color.White

        Public Function Encode(ByVal content As String) As Bitmap
            Return Encode(content, System.Text.Encoding.UTF8)
        End Function

        ''' <summary>The text's bytes in the given encoding, drawn without a quiet zone.</summary>
        Public Function Encode(ByVal content As String, ByVal encoding As System.Text.Encoding) As Bitmap
            ' Each byte becomes one ISO-8859-1 character, which QRCoder writes back as that same byte.
            Dim bytes = System.Text.Encoding.GetEncoding("ISO-8859-1").GetString(encoding.GetBytes(content))
            Dim level = {QRCoder.QRCodeGenerator.ECCLevel.L, QRCoder.QRCodeGenerator.ECCLevel.M,
                         QRCoder.QRCodeGenerator.ECCLevel.Q, QRCoder.QRCodeGenerator.ECCLevel.H}(QRCodeErrorCorrect)
            Using generator As New QRCoder.QRCodeGenerator(),
                  data = generator.CreateQrCode(bytes, level, False, False, QRCoder.QRCodeGenerator.EciMode.Default, If(QRCodeVersion = 0, -1, QRCodeVersion)),
                  code As New QRCoder.QRCode(data)
                Return code.GetGraphic(QRCodeScale, QRCodeForegroundColor, QRCodeBackgroundColor, False)
            End Using
        End Function
    End Class
End Namespace
