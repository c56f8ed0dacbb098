' Immutable bus message about a teacher assigned to one class module. It carries the class key,
' the module-of-class key and the teacher name.
Imports InovarMais.Core.Bus

Namespace Msg
    Public Class ProfessorModuloAlterado
        Inherits InovarMais.Core.Bus.MessageBase
        ''' <summary>
        ''' Arguments come as class key, module key, then name. All three are fixed here, since the
        ''' properties have no setters.
        ''' </summary>
        Public Sub New(source As String, Pk_Turma As Integer, Pk_ModuloTurma As Integer, NomeProfessor As String)
            MyBase.New(source)
            Me._Pk_ModuloTurma = Pk_ModuloTurma
            Me._Pk_Turma = Pk_Turma
            Me._NomeProfessor = NomeProfessor
        End Sub

        Public ReadOnly Property Pk_Turma As Integer
            Get
                Return Me._Pk_Turma
            End Get
        End Property

        Public ReadOnly Property Pk_ModuloTurma As Integer
            Get
                Return Me._Pk_ModuloTurma
            End Get
        End Property

        Public ReadOnly Property NomeProfessor As String
            Get
                Return Me._NomeProfessor
            End Get
        End Property

        Private _Pk_Turma As Integer
        Private _Pk_ModuloTurma As Integer
        Private _NomeProfessor As String
    End Class
End Namespace
