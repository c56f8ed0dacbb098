' Immutable bus message naming a teacher for a whole class, without a module key.
Imports InovarMais.Core.Bus

Namespace Msg
    Public Class ProfessoresEmTodosOsModulos
        Inherits InovarMais.Core.Bus.MessageBase
        ''' <summary>
        ''' The class key and the teacher name are fixed here; the read-only properties expose them
        ''' to subscribers.
        ''' </summary>
        Public Sub New(source As String, Pk_Turma As Integer, NomeProfessor As String)
            MyBase.New(source)
            Me._Pk_Turma = Pk_Turma
            Me._NomeProfessor = NomeProfessor
        End Sub

        Public ReadOnly Property Pk_Turma As Integer
            Get
                Return Me._Pk_Turma
            End Get
        End Property

        Public ReadOnly Property NomeProfessor As String
            Get
                Return Me._NomeProfessor
            End Get
        End Property

        Private _Pk_Turma As Integer
        Private _NomeProfessor As String
    End Class
End Namespace
