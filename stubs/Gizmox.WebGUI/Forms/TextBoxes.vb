' Stand-in for Gizmox.WebGUI.Forms TextBox and MaskedTextBox (a TextBox there): each hosts its native control
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Delegate Sub KeyEventHandler(sender As Object, e As KeyEventArgs)

    Public Class KeyEventArgs
        Inherits SWF.KeyEventArgs
        Public Sub New(keyData As SWF.Keys)
            MyBase.New(keyData)
        End Sub
    End Class

    Public Class TextBox
        Inherits Control
        Private ReadOnly t As SWF.TextBoxBase
        Private Erro As SWF.ErrorProvider

        ' raised when Enter is pressed in the box
        Public Event EnterKeyDown As KeyEventHandler

        ' refuses typed characters outside the validation's set; flags a whole value that does not match
        Public Property Validator As TextBoxValidation

        Public Sub New()
            Me.New(New SWF.TextBox)
        End Sub

        Protected Sub New(t As SWF.TextBoxBase)
            Me.t = t
            AddHandler t.KeyPress, Sub(s, e) e.Handled = Validator IsNot Nothing AndAlso Not Validator.Aceita(e.KeyChar)
            AddHandler t.KeyDown, Sub(s, e)
                                      If e.KeyCode = SWF.Keys.Enter Then RaiseEvent EnterKeyDown(Me, New KeyEventArgs(e.KeyData))
                                  End Sub
            AddHandler t.Validated, Sub(s, e)
                                        If Validator Is Nothing Then Return
                                        If Erro Is Nothing Then Erro = New SWF.ErrorProvider()
                                        Erro.SetError(Me, If(Validator.Valida(t.Text), "", Validator.Mensagem))
                                    End Sub
            Hospedar(t)
        End Sub

        Public Property CharacterCasing As CharacterCasing
            Get
                Return CType(Nativo.CharacterCasing, CharacterCasing)
            End Get
            Set(value As CharacterCasing)
                Nativo.CharacterCasing = CType(value, SWF.CharacterCasing)
            End Set
        End Property

        Public Property MaxLength As Integer
            Get
                Return t.MaxLength
            End Get
            Set(value As Integer)
                t.MaxLength = value
            End Set
        End Property

        Public Property Multiline As Boolean
            Get
                Return t.Multiline
            End Get
            Set(value As Boolean)
                t.Multiline = value
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return Nativo.PasswordChar
            End Get
            Set(value As Char)
                Nativo.PasswordChar = value
            End Set
        End Property

        Public Property UseSystemPasswordChar As Boolean
            Get
                Return Nativo.UseSystemPasswordChar
            End Get
            Set(value As Boolean)
                Nativo.UseSystemPasswordChar = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return t.ReadOnly
            End Get
            Set(value As Boolean)
                t.ReadOnly = value
            End Set
        End Property

        Public Property ScrollBars As ScrollBars
            Get
                Return CType(Nativo.ScrollBars, ScrollBars)
            End Get
            Set(value As ScrollBars)
                Nativo.ScrollBars = CType(value, SWF.ScrollBars)
            End Set
        End Property

        Public Property TextAlign As HorizontalAlignment
            Get
                Return CType(CObj(t).TextAlign, HorizontalAlignment)
            End Get
            Set(value As HorizontalAlignment)
                CObj(t).TextAlign = CType(value, SWF.HorizontalAlignment)
            End Set
        End Property

        Public ReadOnly Property TextLength As Integer
            Get
                Return t.TextLength
            End Get
        End Property

        Private ReadOnly Property Nativo As SWF.TextBox
            Get
                Return CType(t, SWF.TextBox)
            End Get
        End Property

        Public Sub SelectAll()
            t.SelectAll()
        End Sub
    End Class

    Public Class MaskedTextBox
        Inherits TextBox

        Public Sub New()
            MyBase.New(New SWF.MaskedTextBox)
        End Sub

        Public Property Mask As String
            Get
                Return CType(Inner, SWF.MaskedTextBox).Mask
            End Get
            Set(value As String)
                CType(Inner, SWF.MaskedTextBox).Mask = value
            End Set
        End Property
    End Class

End Namespace
