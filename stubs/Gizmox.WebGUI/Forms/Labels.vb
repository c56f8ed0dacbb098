' Stand-in for Gizmox.WebGUI.Forms Label, LinkLabel, PictureBox: each hosts its native control
Imports System.Drawing
Imports Gizmox.WebGUI.Common.Resources
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Class Label
        Inherits Control

        Public Sub New()
            Me.New(New Etiqueta)
        End Sub

        Protected Sub New(l As SWF.Label)
            Hospedar(l)
        End Sub

        ' Mono's label draws no line of text that its height doesn't hold whole, e.g. "Inicio" in a 13-px label in an 8.25-pt
        ' font: the native label is at least one line high, cut at the bottom by its control, so its first line shows
        Private Class Etiqueta
            Inherits SWF.Label
            Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As SWF.BoundsSpecified)
                MyBase.SetBoundsCore(x, y, width, Math.Max(height, SWF.TextRenderer.MeasureText("|", Font).Height), specified)
            End Sub
        End Class

        Public Property TextAlign As ContentAlignment
            Get
                Return CType(Inner, SWF.Label).TextAlign
            End Get
            Set(value As ContentAlignment)
                CType(Inner, SWF.Label).TextAlign = value
            End Set
        End Property

        Public Property ImageAlign As ContentAlignment
            Get
                Return CType(Inner, SWF.Label).ImageAlign
            End Get
            Set(value As ContentAlignment)
                CType(Inner, SWF.Label).ImageAlign = value
            End Set
        End Property
    End Class

    Public Delegate Sub LinkLabelLinkClickedEventHandler(sender As Object, e As LinkLabelLinkClickedEventArgs)

    Public Class LinkLabelLinkClickedEventArgs
        Inherits EventArgs
    End Class

    Public Class LinkLabel
        Inherits Label
        Public Event LinkClicked As LinkLabelLinkClickedEventHandler

        Public Sub New()
            MyBase.New(New SWF.LinkLabel)
            AddHandler CType(Inner, SWF.LinkLabel).LinkClicked, Sub(s, e) RaiseEvent LinkClicked(Me, New LinkLabelLinkClickedEventArgs())
        End Sub

        ' False: the program's own LinkClicked handler acts; stored only
        Public Property ClientMode As Boolean

        Public Property LinkColor As Color
            Get
                Return CType(Inner, SWF.LinkLabel).LinkColor
            End Get
            Set(value As Color)
                CType(Inner, SWF.LinkLabel).LinkColor = value
            End Set
        End Property
    End Class

    Public Class PictureBox
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize
        Private ReadOnly p As New SWF.PictureBox
        Private mImagem As ResourceHandle

        Public Sub New()
            Hospedar(p)
        End Sub

        Public Property Image As ResourceHandle
            Get
                Return mImagem
            End Get
            Set(value As ResourceHandle)
                mImagem = value
                p.Image = If(value Is Nothing, Nothing, value.ToImage())
            End Set
        End Property

        Public Property SizeMode As PictureBoxSizeMode
            Get
                Return CType(p.SizeMode, PictureBoxSizeMode)
            End Get
            Set(value As PictureBoxSizeMode)
                p.SizeMode = CType(value, SWF.PictureBoxSizeMode)
            End Set
        End Property

        ' the designer brackets its settings with these
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
