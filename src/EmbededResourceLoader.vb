Imports System.IO
Imports System.Reflection
Imports System.Text

Friend Class EmbededResourceLoader
    ''' <summary>
    ''' Reads a UTF-8 text resource named "EducacaoFormacaoAdultos." plus resourceName; for example,
    ''' "x.sql" becomes "EducacaoFormacaoAdultos.x.sql". A missing resource returns an empty string
    ''' instead of throwing.
    ''' </summary>
    Friend Shared Function LoadEmbeddedText(ByVal resourceName As String) As String
        Const DEFAULT_ASSEMBLY_PREFIX As String = "EducacaoFormacaoAdultos."

        ' The calling assembly is the one whose method invoked LoadEmbeddedText, so the resource
        ' must be embedded there.
        Dim invokeAssembly As Assembly = Assembly.GetCallingAssembly
        Using resourceStream = invokeAssembly.GetManifestResourceStream(DEFAULT_ASSEMBLY_PREFIX & resourceName)
            If resourceStream Is Nothing Then
                Return ""
            Else
                Using reader = New StreamReader(resourceStream, Encoding.UTF8)
                    Return reader.ReadToEnd
                End Using
            End If
        End Using
    End Function
End Class
