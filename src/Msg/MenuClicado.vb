' Bus message reporting a clicked menu item. The item is fixed at construction and read-only.
Imports InovarMais.Core.Bus

Namespace Msg
Public Class MenuClicado
    Inherits MessageBase
    Public Sub New(source As String, item As MenuItem)
        MyBase.New(source)
        Me._Item = item
    End Sub

    Public ReadOnly Property Item As MenuItem
        Get
            Return Me._Item
        End Get
    End Property

    Private _Item As MenuItem

End Class
End Namespace
