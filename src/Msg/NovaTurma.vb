Imports InovarMais.Core.Bus

Namespace Msg
    ''' <summary>
    ''' Carries a class key and name. Unlike most messages here, both can be reassigned after
    ''' construction.
    ''' </summary>
    Public Class NovaTurma
        Inherits InovarMais.Core.Bus.MessageBase
        ''' <summary>
        ''' Keeps both values as given, with no check, so a Nothing name or any integer key is
        ''' stored unchanged.
        ''' </summary>
        Public Sub New(source As String, Pk_Turma As Integer, NomeTurma As String)
            ' The source string goes to the base message constructor, which runs before either
            ' field is set.
            MyBase.New(source)
            Me._Pk_Turma = Pk_Turma
            Me._NomeTurma = NomeTurma
        End Sub

        ''' <summary>
        ''' Both properties read and write their backing fields directly, so a later set silently
        ''' replaces the constructor value.
        ''' </summary>
        Public Property Pk_Turma As Integer
            Get
                Return Me._Pk_Turma
            End Get
            Set(value As Integer)
                Me._Pk_Turma = value
            End Set
        End Property

        Public Property NomeTurma As String
            Get
                Return Me._NomeTurma
            End Get
            Set(value As String)
                Me._NomeTurma = value
            End Set
        End Property

        Private _Pk_Turma As Integer
        Private _NomeTurma As String
    End Class
End Namespace
