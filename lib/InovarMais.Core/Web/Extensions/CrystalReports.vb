Imports System.Runtime.CompilerServices
Imports CrystalDecisions.CrystalReports.Engine

Namespace InovarMais.Core.Web.Extensions

    Public Module CrystalReports

        ' Sets the report's formula to a literal of value: Booleans and numbers bare, anything else between
        ' single quotes as given (callers escape their text, e.g. Utils.FazTexto)
        <Extension()>
        Public Sub SetFormula(Of T)(report As ReportDocument, formulaName As String, value As T)
            Dim v As Object = value
            report.DataDefinition.FormulaFields(formulaName).Text =
                If(TypeOf v Is Boolean, v.ToString,
                If(TypeOf v Is String OrElse Not IsNumeric(v), "'" & Convert.ToString(v) & "'", Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
        End Sub

    End Module

End Namespace
