' Stand-in for the value types of Gizmox.WebGUI.Forms (BorderColor, BorderWidth, Padding, RowStyle, ColumnStyle, SelectionRange, TextBoxValidation, Cursors)
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    ' a border colour for all four sides; appearance only
    Public Structure BorderColor
        Public ReadOnly Color As Color
        Public Sub New(color As Color)
            Me.Color = color
        End Sub
        Public Shared Widening Operator CType(c As Color) As BorderColor
            Return New BorderColor(c)
        End Operator
    End Structure

    ' a border width in pixels; appearance only
    Public Structure BorderWidth
        Public ReadOnly Width As Integer
        Public Sub New(width As Integer)
            Me.Width = width
        End Sub
        Public Shared Widening Operator CType(w As Integer) As BorderWidth
            Return New BorderWidth(w)
        End Operator
    End Structure

    Public Structure Padding
        Private ReadOnly p As SWF.Padding
        Public Sub New(all As Integer)
            p = New SWF.Padding(all)
        End Sub
        Public Sub New(left As Integer, top As Integer, right As Integer, bottom As Integer)
            p = New SWF.Padding(left, top, right, bottom)
        End Sub
        Friend ReadOnly Property Nativo As SWF.Padding
            Get
                Return p
            End Get
        End Property
        Friend Shared Function De(v As SWF.Padding) As Padding
            Return v
        End Function
        Public Shared Widening Operator CType(v As Padding) As SWF.Padding
            Return v.p
        End Operator
        Public Shared Widening Operator CType(v As SWF.Padding) As Padding
            Return New Padding(v.Left, v.Top, v.Right, v.Bottom)
        End Operator
    End Structure

    Public Class RowStyle
        Inherits SWF.RowStyle
        Public Sub New(sizeType As SizeType, height As Single)
            MyBase.New(CType(sizeType, SWF.SizeType), height)
        End Sub
    End Class

    Public Class ColumnStyle
        Inherits SWF.ColumnStyle
        Public Sub New(sizeType As SizeType, width As Single)
            MyBase.New(CType(sizeType, SWF.SizeType), width)
        End Sub
    End Class

    Public Class SelectionRange
        Public ReadOnly Start As Date, [End] As Date
        Public Sub New(start As Date, [end] As Date)
            Me.Start = start : Me.End = [end]
        End Sub
    End Class

    ' expression is String(value).match(/^REGEX$/); allowedChars the body of a character class
    Public Class TextBoxValidation
        Private ReadOnly Expressao As Regex, Permitidos As Regex
        Friend ReadOnly Mensagem As String
        Public Sub New(expression As String, errorMessage As String, allowedChars As String)
            Dim m = Regex.Match(expression, "/\^(.*)\$/")
            ' Only an expression in the /^...$/ form is applied. Any other expression becomes ".*"
            ' here, so every value passes, whereas the web framework runs the expression as
            ' written.
            Expressao = New Regex("^(?:" & If(m.Success, m.Groups(1).Value, ".*") & ")$")
            Permitidos = If(String.IsNullOrEmpty(allowedChars), Nothing, New Regex("[" & allowedChars & "]"))
            Mensagem = errorMessage
        End Sub
        Friend Function Aceita(c As Char) As Boolean
            Return Char.IsControl(c) OrElse Permitidos Is Nothing OrElse Permitidos.IsMatch(c.ToString())
        End Function
        Friend Function Valida(texto As String) As Boolean
            Return Expressao.IsMatch(texto)
        End Function
    End Class

    Public NotInheritable Class Cursors
        Public Shared ReadOnly Property [Default] As SWF.Cursor = SWF.Cursors.Default
        Public Shared ReadOnly Property Hand As SWF.Cursor = SWF.Cursors.Hand
        Public Shared ReadOnly Property WaitCursor As SWF.Cursor = SWF.Cursors.WaitCursor
    End Class

End Namespace
