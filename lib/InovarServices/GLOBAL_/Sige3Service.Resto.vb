Namespace InovarServices.GLOBAL_

    ' O web service do SIGE 3 no endereço configurado (JActualizaTurmasSige).
    Public Interface ISige3Service
        ''' <summary>
        ''' True when the server at the given address answers.
        ''' </summary>
        Function VerificaLigacaoWebServiceSigeOK(url As String) As Boolean
        ''' <summary>
        ''' Returns how many students were sent, with a message.
        ''' </summary>
        Function CreateUsers_PelaTurmaEFA(url As String, abreviatura As String, pkTurma As Integer, atualizarFoto As Boolean, x As Integer) As Tuple(Of Integer, String)
        Function ColocaAlunosSemTurma(url As String) As Boolean
    End Interface

    Public Class Sige3Service
        Implements ISige3Service

        ''' <summary>
        ''' The address is not used: each call gets a new instance, and the address is passed to
        ''' each method instead.
        ''' </summary>
        Public Shared Function getWs(url As String) As ISige3Service
            Return New Sige3Service
        End Function

        Public Function VerificaLigacaoWebServiceSigeOK(url As String) As Boolean Implements ISige3Service.VerificaLigacaoWebServiceSigeOK
            Return Sige.SigeServidor.Liga(url)
        End Function

        Public Function CreateUsers_PelaTurmaEFA(url As String, abreviatura As String, pkTurma As Integer, atualizarFoto As Boolean, x As Integer) As Tuple(Of Integer, String) Implements ISige3Service.CreateUsers_PelaTurmaEFA
            ' Reuses the SIGE 2 sending with the given address; the photo flag and the last
            ' parameter are not used, and the message is always empty.
            Return Tuple.Create(Sige2Service.EnviaTurma(url, abreviatura, pkTurma), "")
        End Function

        Public Function ColocaAlunosSemTurma(url As String) As Boolean Implements ISige3Service.ColocaAlunosSemTurma
            Sige.SigeServidor.ColocaAlunosSemTurma(url)
            ' Returns True whenever the server call returns.
            Return True
        End Function

    End Class

End Namespace
