' Bus message about changed summaries for a class. It carries the class key, a Boolean type flag,
' a subject name, a DT key and a levels string.
Imports InovarMais.Core.Bus

Namespace Msg
Public Class TurmaSumariosAlterada
    Inherits MessageBase
    ''' <summary>
    ''' The fkDT argument feeds Fk_DT and lvls feeds Niveis. Disciplina is the only value that stays
    ''' writable, so subscribers can change the subject but nothing else.
    ''' </summary>
    Public Sub New(source As String, Pk_Turma As Integer, Tipo As Boolean, Disciplina As String, fkDT As Integer, lvls As String)
        MyBase.New(source)
        Me._Disciplina = Disciplina
        Me._Pk_Turma = Pk_Turma
        Me._Tipo = Tipo
        Me._Fk_DT = fkDT
        Me._Niveis = lvls
    End Sub

    Public ReadOnly Property Pk_Turma As Integer
        Get
            Return Me._Pk_Turma
        End Get
    End Property

    Public ReadOnly Property Fk_DT As Integer
        Get
            Return Me._Fk_DT
        End Get
    End Property

    Public ReadOnly Property Tipo As Boolean
        Get
            Return Me._Tipo
        End Get
    End Property

    Public Property Disciplina As String
        Get
            Return Me._Disciplina
        End Get
        Set(value As String)
            Me._Disciplina = value
        End Set
    End Property

    Public ReadOnly Property Niveis As String
        Get
            Return Me._Niveis
        End Get
    End Property

    Private _Pk_Turma As Integer
    Private _Fk_DT As Integer
    Private _Tipo As Boolean
    Private _Disciplina As String
    Private _Niveis As String
End Class
End Namespace
