' Stand-in for the ThoughtWorks QR code encoder (ThoughtWorks.QRCode.Codec.QRCodeEncoder), which is
' not served here. It is not the real library: Encode hands the text to the served package QRCoder
' with the requested version and error correction level, in byte mode (QRCoder's forceUtf8: the
' text's UTF-8 bytes), and draws QRCodeScale pixels per module (QRCoder adds its quiet zone).

Imports QRCoder

Namespace ThoughtWorks.QRCode.Codec

    Public Class QRCodeEncoder

        Public Enum ENCODE_MODE
            [BYTE]
        End Enum

        Public Enum ERROR_CORRECTION
            H
        End Enum

        Public Property QRCodeEncodeMode As ENCODE_MODE
        Public Property QRCodeScale As Integer = 1
        Public Property QRCodeVersion As Integer
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION

        Public Function Encode(ByVal content As String) As Bitmap
            Dim level As QRCodeGenerator.ECCLevel =
                CType([Enum].Parse(GetType(QRCodeGenerator.ECCLevel), QRCodeErrorCorrect.ToString()), QRCodeGenerator.ECCLevel)
            Using generator As New QRCodeGenerator()
                Using data As QRCodeData = generator.CreateQrCode(content, level, forceUtf8:=True, requestedVersion:=QRCodeVersion)
                    Using code As New QRCoder.QRCode(data)
                        Return code.GetGraphic(QRCodeScale)
                    End Using
                End Using
            End Using
        End Function

    End Class

End Namespace
