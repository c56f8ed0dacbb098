' Bus message reporting an enrolled student. It carries that student's evaluation-by-module DTO
' together with a process number and the source name.
Imports InovarMais.Core.Bus

Namespace Msg
    Public Class AlunoMatriculado
        Inherits InovarMais.Core.Bus.MessageBase
        ''' <summary>
        ''' The constructor writes the backing fields directly. Both values stay writable
        ''' afterwards, so a subscriber can replace the DTO or the process number on the shared
        ''' message.
        ''' </summary>
        Public Sub New(source As String, DadosAluno As InovarServices.DALDTOs.DTOAvaliacaoPorModulo, Processo As Integer)
            MyBase.New(source)
            Me._DadosNovoAluno = DadosAluno
            Me._Processo = Processo
        End Sub

        Public Property DadosNovoAluno As InovarServices.DALDTOs.DTOAvaliacaoPorModulo
            Get
                Return Me._DadosNovoAluno
            End Get
            Set(value As InovarServices.DALDTOs.DTOAvaliacaoPorModulo)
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

        Private _DadosNovoAluno As InovarServices.DALDTOs.DTOAvaliacaoPorModulo
        Private _Processo As Integer
    End Class
End Namespace
