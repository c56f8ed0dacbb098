' Stand-in for Gizmox.WebGUI.Common.Resources: image handles (ResourceHandle, DatabaseResourceHandle) and chosen files (HttpPostedFileHandle)
Imports System.Data
Imports System.Drawing
Imports System.IO

Namespace Gizmox.WebGUI.Common.Resources

    ' what image properties take: an image from a file or from bytes
    Public Class ResourceHandle
        Private ReadOnly Ficheiro As String, Conteudo As Byte()

        Public Sub New()
        End Sub

        Public Sub New(fileName As String)
            Ficheiro = fileName
        End Sub

        Public Sub New(content As Byte())
            Conteudo = content
        End Sub

        Protected Overridable Function GetBytes() As Byte()
            If Conteudo IsNot Nothing OrElse Ficheiro Is Nothing OrElse Not File.Exists(Ficheiro) Then Return Conteudo
            Return File.ReadAllBytes(Ficheiro)
        End Function

        ' the displayable image (Nothing when there is none)
        Public Function ToImage() As Image
            Dim b = GetBytes()
            Return If(b Is Nothing OrElse b.Length = 0, Nothing, Image.FromStream(New MemoryStream(b)))
        End Function
    End Class

    ' an image whose bytes a subclass reads from a database: the first binary field of the reader's first row
    Public Class DatabaseResourceHandle
        Inherits ResourceHandle
        Private ReadOnly Qualificador As String

        Public Sub New()
        End Sub

        Public Sub New(qualifier As String)
            Qualificador = qualifier
        End Sub

        Protected Overridable Function GetConnection() As IDbConnection
            Return Nothing
        End Function

        Protected Overridable Function GetDataReader(connection As IDbConnection, qualifier As String) As IDataReader
            Return Nothing
        End Function

        Protected Overridable ReadOnly Property UseAuthentication As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Function GetBytes() As Byte()
            Using cn = GetConnection()
                Using dr = GetDataReader(cn, Qualificador)
                    If dr Is Nothing OrElse Not dr.Read() Then Return Nothing
                    For i = 0 To dr.FieldCount - 1
                        If TypeOf dr(i) Is Byte() Then Return CType(dr(i), Byte())
                    Next
                End Using
            End Using
            Return Nothing
        End Function
    End Class

    ' a file the user chose (OpenFileDialog.Files / File)
    Public Class HttpPostedFileHandle
        Public Sub New(fileName As String)
            Me.FileName = fileName
        End Sub

        ' local path the program can open and read
        Public ReadOnly Property FileName As String
        Public ReadOnly Property PostedFileName As String
            Get
                Return FileName
            End Get
        End Property
    End Class

End Namespace
