Imports Gizmox.WebGUI.Common.Resources
Imports InovarServices.EnsinoBasico
Imports InovarDal
Imports System.Data.SqlClient
Imports System.Data

Public Class DBFileResourceHandle
    Inherits DatabaseResourceHandle

    ''' <summary>
    ''' salvar a foto da base de dados
    ''' </summary>
    Dim ServicoImagens As New ImagensService

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal fileId As Integer)
        MyBase.New(fileId.ToString())
    End Sub

    ''' <summary>
    ''' centraliza a ligação à base de dados
    ''' </summary>
    Protected Overrides Function GetConnection() As IDbConnection
        Dim connStr = SubsonicHelper.ConnString.SubsonicProviderHelpers.Ident
        Return New MySqlConnector.MySqlConnection(connStr)
    End Function

    ''' <summary>
    ''' obtem o data reader do foto do aluno
    ''' </summary>
    Protected Overrides Function GetDataReader(ByVal connection As System.Data.IDbConnection, ByVal qualifier As String) As System.Data.IDataReader

        Dim dr = ServicoImagens.DaFotoAluno(CInt(qualifier))
        Return dr

    End Function

    Protected Overrides ReadOnly Property UseAuthentication() As Boolean
        Get
            Return True
        End Get
    End Property

End Class
