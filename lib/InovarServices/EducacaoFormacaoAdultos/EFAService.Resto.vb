Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class EFAService

        ' A correspondência MISI de uma disciplina da turma (J_CorrespondensiaDisciplinaMISI): uma ligação por par.
        Public Sub GuardaLigacaoDisciplinaMisi(pkTurma As Integer, pkDisciplina As Integer, codigoMisi As Integer)
            ' Looks for an existing link for the (class, subject) pair and reuses it, so saving
            ' the pair again overwrites CodigoMisi instead of adding a second link.
            Dim l = DaLigacaoDisciplinaMisi(pkTurma, pkDisciplina)
            ' With no link, a new object with key 0 is filled in, and Save then stores it as a new
            ' link.
            If l Is Nothing Then l = New LigacaoDisciplinaCodigoMisi(0)
            l.Fk_Turma = pkTurma
            l.Fk_Disciplina = pkDisciplina
            l.CodigoMisi = codigoMisi
            l.Save()
        End Sub

        ' JRegistoDados: os contratos com o Ministério (MISI).
        Public Function DaDataTableComDadosContratoME() As DataTable
            ' Reads from the MISI database, ordered by CodME.
            Return SQL.Q(BdItem.Misi, "SELECT CodME, Descricao FROM TipoContratoME_Misi ORDER BY CodME")
        End Function

        ' Cria (fkEncarregadoEdu 0) ou actualiza o encarregado de educação da matrícula (IDENT); devolve a sua chave.
        ' Os cinco últimos valores (fixos no chamador) não se guardam.
        Public Function GuardaDadosMatriculaEncEdu(fkEncarregadoEdu As Integer, idMatricula As Integer, tipo As Integer, nome As String, residencia As String, idCodigoPostal As String,
                                                   telefone As String, telemovel As String, fax As String, email As String, nif As Integer, fkNacionalidade As Integer,
                                                   fkNaturalidade As Integer, fkDistrito As Integer, fkConcelho As Integer, fkFreguesia As Integer, fkFormacaoAcademica As Integer,
                                                   fkProfissao As Integer, fkSituacaoEmprego As Integer, x1 As Object, x2 As Integer, x3 As String, x4 As String, x5 As String) As Integer
            Dim cp As Integer
            ' A postal code that is not an integer leaves cp at 0.
            Integer.TryParse(idCodigoPostal, cp)
            ' The array positions match @p0..@p17 in order. A NIF of 0 is stored as "", and the
            ' key at position 17 is used only by the UPDATE's WHERE.
            Dim v As Object() = {tipo, nome, residencia, cp, telefone, telemovel, fax, email, If(nif = 0, "", CStr(nif)), fkNacionalidade, fkNaturalidade, fkDistrito, fkConcelho,
                     fkFreguesia, fkFormacaoAcademica, fkProfissao, fkSituacaoEmprego, fkEncarregadoEdu}
            Const campos = "Tipo = @p0, Nome = @p1, Residencia = @p2, Fk_CodigoPostal = @p3, Telefone = @p4, Telemovel = @p5, Fax = @p6, Email = @p7, Nif = @p8, " &
                "Fk_Nacionalidade = @p9, Fk_Naturalidade = @p10, Fk_Distrito = @p11, Fk_Concelho = @p12, Fk_Freguesia = @p13, Fk_FormacaoAcademica = @p14, " &
                "Fk_Profissao = @p15, Fk_SituacaoEmprego = @p16"
            ' The UPDATE runs only for a non-zero key that exists in IDENT. A non-zero key with no
            ' row falls through and inserts a new guardian.
            If fkEncarregadoEdu <> 0 AndAlso SQL.Q(BdItem.Ident, "SELECT 1 FROM EncarregadoEducacao WHERE Pk_EncarregadoEducacao = @p0", fkEncarregadoEdu).Rows.Count > 0 Then
                SQL.X(BdItem.Ident, "UPDATE EncarregadoEducacao SET " & campos & " WHERE Pk_EncarregadoEducacao = @p17", v)
                Return fkEncarregadoEdu
            End If
            ' Take(17) drops the key, which the INSERT does not use, and the value SQL.X returns
            ' is handed back as the new guardian's key.
            Return SQL.X(BdItem.Ident, "INSERT INTO EncarregadoEducacao SET " & campos, v.Take(17).ToArray())
        End Function

    End Class

End Namespace
