' Stand-in for Gizmox.WebGUI.Forms ButtonBase, Button, CheckBox, RadioButton: each hosts its native control
Imports System.Drawing
Imports Gizmox.WebGUI.Common.Resources
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Class ButtonBase
        Inherits Control
        Private mImagem As ResourceHandle

        Public Sub New()
            Hospedar(New SWF.Button With {.UseVisualStyleBackColor = False})
        End Sub

        Private ReadOnly Property Nativo As SWF.ButtonBase
            Get
                Return CType(Inner, SWF.ButtonBase)
            End Get
        End Property

        Public Property Image As ResourceHandle
            Get
                Return mImagem
            End Get
            Set(value As ResourceHandle)
                mImagem = value
                Nativo.Image = If(value Is Nothing, Nothing, value.ToImage())
            End Set
        End Property

        Public Property FlatStyle As FlatStyle
            Get
                Return CType(Nativo.FlatStyle, FlatStyle)
            End Get
            Set(value As FlatStyle)
                Nativo.FlatStyle = CType(value, SWF.FlatStyle)
            End Set
        End Property

        Public ReadOnly Property FlatAppearance As SWF.FlatButtonAppearance
            Get
                Return Nativo.FlatAppearance
            End Get
        End Property

        Public Property TextAlign As ContentAlignment
            Get
                Return Nativo.TextAlign
            End Get
            Set(value As ContentAlignment)
                Nativo.TextAlign = value
            End Set
        End Property
    End Class

    Public Class Button
        Inherits ButtonBase

        ' raises Click even when the button is hidden
        Public Sub PerformClick()
            OnClick(EventArgs.Empty)
        End Sub
    End Class

    Public Class CheckBox
        Inherits Control
        Public Event CheckedChanged As EventHandler

        Public Sub New()
            Dim c As New SWF.CheckBox
            Hospedar(c)
            AddHandler c.CheckedChanged, Sub(s, e) RaiseEvent CheckedChanged(Me, e)
        End Sub

        Public Property Checked As Boolean
            Get
                Return CType(Inner, SWF.CheckBox).Checked
            End Get
            Set(value As Boolean)
                CType(Inner, SWF.CheckBox).Checked = value
            End Set
        End Property

        Public Property CheckAlign As ContentAlignment
            Get
                Return CType(Inner, SWF.CheckBox).CheckAlign
            End Get
            Set(value As ContentAlignment)
                CType(Inner, SWF.CheckBox).CheckAlign = value
            End Set
        End Property
    End Class

    ' each native radio sits in its own host, so a checked one unchecks its Gizmox siblings itself
    Public Class RadioButton
        Inherits Control
        Public Event CheckedChanged As EventHandler

        Public Sub New()
            Dim c As New SWF.RadioButton
            Hospedar(c)
            AddHandler c.CheckedChanged, Sub(s, e)
                                             If c.Checked AndAlso Parent IsNot Nothing Then
                                                 For Each r In Parent.Controls.OfType(Of RadioButton)()
                                                     If r IsNot Me Then r.Checked = False
                                                 Next
                                             End If
                                             RaiseEvent CheckedChanged(Me, e)
                                         End Sub
        End Sub

        Public Property Checked As Boolean
            Get
                Return CType(Inner, SWF.RadioButton).Checked
            End Get
            Set(value As Boolean)
                CType(Inner, SWF.RadioButton).Checked = value
            End Set
        End Property
    End Class

End Namespace
