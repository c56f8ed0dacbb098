' Holds one report entry for the listing: short code, display name, the button that prints it,
' visibility, menu code and full name, all set through the constructor.
Imports InovarMais.Core.Web
Public Class Relatorio

    Public Property Codigo As String

    Public Property Nome As String

    Public Property Printer As IAmReportButton

    Public Property Visivel As Boolean

    Public Property Cod_Menu As Integer

    Public Property FullName As String

    Public Sub New(Codigo As String, Nome As String, printer As IAmReportButton, visivel As Boolean, codMenu As Integer, fullname As String)

        Me.Codigo = Codigo
        Me.Nome = Nome
        Me.Printer = printer
        Me.Visivel = visivel
        Me.Cod_Menu = codMenu
        Me.FullName = fullname
    End Sub

End Class
