Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports Gizmox.WebGUI.Common.Resources

''' <summary>
''' The program's pictures, by the file name in each member's Description: Resources\Images and
''' Resources\Icons beside the program.
''' </summary>
Friend Module MyResources

    Public Function GetImage(imagem As MyResourcesImages) As ResourceHandle
        Return Ficheiro("Images", imagem)
    End Function

    Public Function GetIcon(icone As MyResourcesIcons) As ResourceHandle
        Return Ficheiro("Icons", icone)
    End Function

    Private Function Ficheiro(pasta As String, valor As [Enum]) As ResourceHandle
        Dim nome = valor.GetType().GetField(valor.ToString()).GetCustomAttribute(Of DescriptionAttribute)().Description
        Return New ResourceHandle(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources", pasta, nome))
    End Function

End Module
