Imports System.Drawing
Imports System.IO

Namespace InovarServices

    Public Module Extensions

        ' A imagem reduzida à largura dada (mantendo a proporção); sem imagem ou se não se lê, a original.
        Public Function TryResizeImage(imagem As Byte(), largura As Integer) As Byte()
            If imagem Is Nothing Then Return Nothing
            Try
                Using ms As New MemoryStream(imagem), img = Image.FromStream(ms)
                    If img.Width <= largura Then Return imagem
                    Using b As New Bitmap(img, largura, CInt(img.Height * largura / img.Width)), saida As New MemoryStream
                        b.Save(saida, Imaging.ImageFormat.Png)
                        Return saida.ToArray()
                    End Using
                End Using
            Catch ex As ArgumentException
                Return imagem
            End Try
        End Function

    End Module

End Namespace
