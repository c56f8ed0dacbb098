' Bus message announcing a chosen student. It carries the student's name text, a process number
' and the student key, all settable after construction.
Imports InovarMais.Core.Bus

Namespace Msg
    Public Class AlunoEscolhido
        Inherits InovarMais.Core.Bus.MessageBase
        ''' <summary>
        ''' The NomeAluno argument is stored as DadosNovoAluno. Subscribers read the three values
        ''' back through the properties, and any of them can be overwritten later.
        ''' </summary>
        Public Sub New(source As String, NomeAluno As String, Processo As Integer, pkAluno As Integer)
            MyBase.New(source)
            DadosNovoAluno = NomeAluno
            Me.Processo = Processo
            Me.pkAluno = pkAluno
        End Sub

        Public Property pkAluno As Integer

        Public Property DadosNovoAluno As String
            Get
                Return Me._DadosNovoAluno
            End Get
            Set(value As String)
                Me._DadosNovoAluno = value
            End Set
        End Property

        Public Property Processo As Integer
            Get
                Return Me._Processo
            End Get
            Set(value As Integer)
                Me._Processo = value
            End Set
        End Property

        Private _DadosNovoAluno As String
        Private _Processo As Integer
    End Class
End Namespace
