Namespace InovarServices.GLOBAL_

    Partial Public Class UtilService

        ' O nome do mês (1 a 12), como Utils.ConstroiDataExtenso o escreve; as três primeiras letras quando abreviado.
        Public Function DaNomeMes(mes As Integer, abreviado As Boolean) As String
            ' A month outside 1 to 12 throws IndexOutOfRangeException.
            Dim nome = {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho", "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"}(mes - 1)
            ' For example, 3 abbreviated gives "Mar".
            Return If(abreviado, nome.Substring(0, 3), nome)
        End Function

        ' O número (0 a 999999) por extenso, com maiúscula, por exemplo 2024: "Dois mil e vinte e quatro".
        Public Function PorExtenso2(n As Integer) As String
            Dim t = Extenso(n)
            ' Only the first letter is raised; the rest stays as Extenso wrote it.
            Return Char.ToUpper(t(0)) & t.Substring(1)
        End Function

        Private Shared Function Extenso(n As Integer) As String
            Dim u = {"zero", "um", "dois", "três", "quatro", "cinco", "seis", "sete", "oito", "nove", "dez", "onze", "doze", "treze", "catorze", "quinze", "dezasseis", "dezassete", "dezoito", "dezanove"}
            Dim d = {"", "", "vinte", "trinta", "quarenta", "cinquenta", "sessenta", "setenta", "oitenta", "noventa"}
            Dim c = {"", "cento", "duzentos", "trezentos", "quatrocentos", "quinhentos", "seiscentos", "setecentos", "oitocentos", "novecentos"}
            ' Below 20 it is a direct word, including "zero" for 0.
            If n < 20 Then Return u(n)
            ' Tens join their units with " e "; for example, 47 gives "quarenta e sete" and 40
            ' gives just "quarenta".
            If n < 100 Then Return d(n \ 10) & If(n Mod 10 = 0, "", " e " & u(n Mod 10))
            ' Exactly 100 is "cem"; 101 to 199 use "cento", for example 150 gives "cento e
            ' cinquenta".
            If n = 100 Then Return "cem"
            If n < 1000 Then Return c(n \ 100) & If(n Mod 100 = 0, "", " e " & Extenso(n Mod 100))
            Dim r = n Mod 1000
            ' From 1000 to 1999 it says just "mil". The remainder is joined with " e " when it is
            ' below 100 or a round hundred, otherwise with a space. For example, 2024 gives r = 24
            ' and "dois mil e vinte e quatro", while 1250 gives "mil duzentos e cinquenta".
            Return If(n < 2000, "mil", Extenso(n \ 1000) & " mil") & If(r = 0, "", If(r < 100 OrElse r Mod 100 = 0, " e ", " ") & Extenso(r))
        End Function

    End Class

End Namespace
