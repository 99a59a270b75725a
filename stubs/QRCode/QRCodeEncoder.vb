' Stand-in for ThoughtWorks.QRCode's QRCodeEncoder: the settings the code gives (mode, scale,
' error correction) and Encode, which hands the text to QRCoder for the real QR image.
Imports QRCoder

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

        ' QRCoder picks the densest mode that fits the text, numeric for digits only.
        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeScale As Integer = 4
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION = ERROR_CORRECTION.M

        Public Function Encode(content As String) As Bitmap
            Dim level As QRCodeGenerator.ECCLevel = CType([Enum].Parse(GetType(QRCodeGenerator.ECCLevel), QRCodeErrorCorrect.ToString()), QRCodeGenerator.ECCLevel)
            Using gen As New QRCodeGenerator, data As QRCodeData = gen.CreateQrCode(content, level), code As New Global.QRCoder.QRCode(data)
                Return code.GetGraphic(QRCodeScale)
            End Using
        End Function

    End Class

End Namespace
