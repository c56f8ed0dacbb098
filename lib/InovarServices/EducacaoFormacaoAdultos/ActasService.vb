Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs
Imports InovarServices.Reuniao.DTO

Namespace InovarServices.EducacaoFormacaoAdultos

    ' As convocatórias/actas das reuniões da equipa pedagógica de uma turma (EquipaPedagogicaActas), com a
    ' ordem de trabalhos, os outros elementos e o anexo.
    Public Class ActasService

        ''' <summary>
        ''' The turma's meetings, oldest first by Data then Hora, each with its attachment name and
        ''' content.
        ''' </summary>
        Public Function DaListaDataHorasEAnexoActas(pkTurma As Integer) As IEnumerable(Of ReuniaoDirectorTurma)
            ' A NULL Anexo becomes Nothing, which is how callers tell a meeting has no attachment;
            ' Hora is turned into text with ToString.
            Return From r As DataRow In SQL.Q(BdItem.Efa, "SELECT Pk_EquipaPedagogicaActas, Data, Hora, NomeFicheiroAnexo, Anexo FROM EquipaPedagogicaActas WHERE Fk_Turma = @p0 ORDER BY Data, Hora", pkTurma).Rows
                   Select New ReuniaoDirectorTurma With {.Pk_EquipaPedagogicaActas = r(0), .Data = r(1), .Hora = r(2).ToString,
                       .NomeFicheiroAnexo = r(3), .Anexo = If(IsDBNull(r(4)), Nothing, r(4))}
        End Function

        ''' <summary>
        ''' Content and file name are written in one UPDATE so they stay paired; a key that matches
        ''' no row changes nothing.
        ''' </summary>
        Public Sub GravaAnexoEquipaPedagogicaActas(pkEquipaPedagogicaActas As Integer, conteudo As Byte(), nomeFicheiro As String)
            SQL.X(BdItem.Efa, "UPDATE EquipaPedagogicaActas SET Anexo = @p0, NomeFicheiroAnexo = @p1 WHERE Pk_EquipaPedagogicaActas = @p2", conteudo, nomeFicheiro, pkEquipaPedagogicaActas)
        End Sub

        Public Sub ApagaAnexoEquiPedagogicaActa(pkEquipaPedagogicaActas As Integer)
            ' Anexo goes to NULL, which DaListaDataHorasEAnexoActas turns into Nothing, while the
            ' name becomes '' rather than NULL.
            SQL.X(BdItem.Efa, "UPDATE EquipaPedagogicaActas SET Anexo = NULL, NomeFicheiroAnexo = '' WHERE Pk_EquipaPedagogicaActas = @p0", pkEquipaPedagogicaActas)
        End Sub

        ' A chave 0 dá uma convocatória nova, em branco, com a data de hoje. Os outros elementos vão com o professor em
        ' NomeDisciplina e a disciplina em NomeElemento: o ecrã mostra-os por essa ordem nas colunas Disciplina e Professor.
        Public Function DaActaEquipaPedagogica(pkActa As Integer) As DTOActas
            Dim a As New EquipaPedagogicaActas(pkActa)
            ' The blank DTO leaves idActa unset and carries empty lists, so the screen gets no
            ' Nothing lists to guard against.
            If a.IsNew Then Return New DTOActas With {.Data = Today, .Hora = "", .TextoActa = "", .Constituintes = New List(Of DTOElemento), .OrdemTrabalhos = New List(Of DTOTrabalho)}
            ' NumAta passes through Val, which reads leading digits: "7" gives 7 and text with no
            ' leading digits gives 0. Presidente and Secretario names cost one Professor load
            ' each.
            Return New DTOActas With {.idActa = pkActa, .Data = a.Data, .Hora = a.Hora, .NumeroAta = CInt(Val(a.NumAta)), .ActaBloqueada = a.ActaBloqueada,
                .idPresidente = a.Fk_Presidente, .idSecretario = a.Fk_Secretario, .FK_Sala = a.Fk_Sala, .TextoActa = a.Acta,
                .NomePresidente = New InovarDal.DALIDENT.Professor(a.Fk_Presidente).Nome, .NomeSecretario = New InovarDal.DALIDENT.Professor(a.Fk_Secretario).Nome,
                .Constituintes = (From e In New EquipaPedagogicaActasOutrosElementosCollection().Where(EquipaPedagogicaActasOutrosElementos.Columns.Fk_EquipaPedagogicaActas, pkActa).Load()
                                  Select New DTOElemento(e.Pk_EquipaPedagogicaActasOutrosElementos, e.Professor, e.Disciplina)).ToList,
                .OrdemTrabalhos = (From t In New EquipaPedagogicaActasOrdemTrabalhosCollection().Where(EquipaPedagogicaActasOrdemTrabalhos.Columns.Fk_EquipaPedagogicaActas, pkActa).Load()
                                   Select New DTOTrabalho(t.Pk_EquipaPedagogicaActasOrdemTrabalhos, t.OrdemTrabalhos)).ToList}
        End Function

        ' Grava a convocatória (nova quando idActa é 0), a sua ordem de trabalhos e os outros elementos; devolve a chave.
        Public Function GravaActaEquipaPegagogica(idActa As Integer, idTurma As Integer, data As Date, hora As String, idPresidente As Integer, idSecretario As Integer,
                                                  textoActa As String, actaBloqueada As Boolean, ordemTrabalhos As List(Of DTOActasOrdemTrabalho),
                                                  outrosElementos As List(Of DTOActasOutrosElementos), numeroAta As Integer, fkSala As Integer) As Integer
            ' Any non-zero idActa loads the existing acta, and every field below is overwritten
            ' from the arguments.
            Dim a = If(idActa = 0, New EquipaPedagogicaActas(), New EquipaPedagogicaActas(idActa))
            a.Fk_Turma = idTurma : a.Data = data : a.Hora = hora : a.Fk_Presidente = idPresidente : a.Fk_Secretario = idSecretario
            a.Acta = textoActa : a.ActaBloqueada = actaBloqueada : a.NumAta = numeroAta : a.Fk_Sala = fkSala
            ' Save must come before the loops, because each point and element takes
            ' a.Pk_EquipaPedagogicaActas as its foreign key, and for a new acta that key only
            ' exists after saving.
            a.Save()
            ' A point with idTrabalho 0 is inserted and any other is loaded and updated; points
            ' left out of the list are not deleted here.
            For Each t In ordemTrabalhos
                Dim o = If(t.idTrabalho = 0, New EquipaPedagogicaActasOrdemTrabalhos(), New EquipaPedagogicaActasOrdemTrabalhos(t.idTrabalho))
                o.Fk_EquipaPedagogicaActas = a.Pk_EquipaPedagogicaActas : o.OrdemTrabalhos = t.TextoTrabalho
                o.Save()
            Next
            For Each e In outrosElementos
                ' Elements follow the same rule on their own idElemento: 0 inserts, any other
                ' updates.
                Dim o = If(e.idElemento = 0, New EquipaPedagogicaActasOutrosElementos(), New EquipaPedagogicaActasOutrosElementos(e.idElemento))
                o.Fk_EquipaPedagogicaActas = a.Pk_EquipaPedagogicaActas : o.Disciplina = e.NomeDisciplina : o.Professor = e.NomeElemento
                o.Save()
            Next
            ' For a new acta this is the key it got on Save, which lets the caller reopen it.
            Return a.Pk_EquipaPedagogicaActas
        End Function

    End Class

End Namespace
