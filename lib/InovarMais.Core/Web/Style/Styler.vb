Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports Gizmox.WebGUI.Forms

Namespace InovarMais.Core.Web.Style

    Public Interface IStyle
        Sub Apply(c As Control)
        Sub ForceApply(c As Control)
    End Interface

    ' A styler for controls of type T: its defaults, then the Private routines (one T parameter)
    ' named, space-separated and in any case, by the control's CustomTemplate; unknown names are
    ' ignored.
    Public MustInherit Class BaseStyle(Of T As Control)
        Private ReadOnly _rotinas As New Dictionary(Of String, MethodInfo)(StringComparer.OrdinalIgnoreCase)

        Protected Sub New()
            For Each m In Me.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic)
                Dim p = m.GetParameters()
                If m.IsPrivate AndAlso p.Length = 1 AndAlso p(0).ParameterType.IsAssignableFrom(GetType(T)) Then _rotinas(m.Name) = m
            Next
        End Sub

        Protected MustOverride Sub ApplyDefaultStyles(c As T)

        Public Sub Apply(c As Control)
            ForceApply(c)
        End Sub

        Public Sub ForceApply(c As Control)
            Dim alvo = TryCast(c, T)
            If alvo Is Nothing Then Return
            ApplyDefaultStyles(alvo)
            Dim m As MethodInfo = Nothing
            For Each nome In If(c.CustomTemplate, "").Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                If _rotinas.TryGetValue(nome, m) Then m.Invoke(Me, {alvo})
            Next
        End Sub
    End Class

    ' Styles controls with the program's stylers: those found by EnableWith, each for the
    ' controls its T matches.
    Public Module Styler
        Private ReadOnly _estilos As New List(Of KeyValuePair(Of Type, IStyle))
        Private ReadOnly _estilizados As New ConditionalWeakTable(Of Control, Object)

        Public Sub EnableWith(assembly As Assembly)
            For Each t In assembly.GetTypes()
                If t.IsAbstract OrElse Not GetType(IStyle).IsAssignableFrom(t) OrElse _estilos.Any(Function(e) e.Value.GetType() Is t) Then Continue For
                Dim b = t.BaseType
                While b IsNot Nothing AndAlso Not (b.IsGenericType AndAlso b.GetGenericTypeDefinition() Is GetType(BaseStyle(Of )))
                    b = b.BaseType
                End While
                If b IsNot Nothing Then _estilos.Add(New KeyValuePair(Of Type, IStyle)(b.GetGenericArguments()(0), CType(Activator.CreateInstance(t), IStyle)))
            Next
        End Sub

        ' styles c now, even if it was styled before
        Public Sub ForceApply(c As Control)
            _estilizados.Remove(c)
            _estilizados.Add(c, Nothing)
            For Each e In _estilos
                If e.Key.IsInstanceOfType(c) Then e.Value.ForceApply(c)
            Next
        End Sub

        ' styles c and the controls inside it that were not styled yet
        Friend Sub ApplyAll(c As Control)
            Dim x As Object = Nothing
            If Not _estilizados.TryGetValue(c, x) Then ForceApply(c)
            For Each filho As Control In c.Controls
                ApplyAll(filho)
            Next
        End Sub
    End Module

End Namespace
