' Stand-in for Gizmox.WebGUI.Forms.Control / Component: the framework's base of every control, user control and form, on System.Windows.Forms
Imports System.Drawing
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Interface Component
        Property Tag As Object
        Property CustomTemplate As String
    End Interface

    ' A leaf hosts one native control (Inner, docked Fill); a layout container hands its children to ChildHost.
    Public Class Control
        Inherits SWF.UserControl
        Implements Component

        Protected Friend Inner As SWF.Control
        Protected ChildHost As SWF.Control
        Private mControls As ControlCollection
        Private mCustomTemplate As String = ""
        Private mBorderStyle As BorderStyle
        Private mImagem As ResourceHandle

        Public Sub New()
            Host.Iniciar()
            ChildHost = Me
        End Sub

        ' a size the designer set under SuspendLayout, then ResumeLayout(False), is laid out when the control is first shown;
        ' as on the page, the docked controls lie beneath the placed ones, each kind in the order added, the first on top
        ' (not in a flow or table); an empty panel of its parent's colour, a see-through layer there, lies beneath too
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If Not TypeOf ChildHost Is SWF.Panel Then
                For Each c In ChildHost.Controls.Cast(Of SWF.Control)().Where(Function(x) x.Dock <> SWF.DockStyle.None OrElse
                        (TypeOf x Is Panel AndAlso x.Controls.Count = 0 AndAlso x.BackgroundImage Is Nothing AndAlso x.BackColor = ChildHost.BackColor)).ToList()
                    c.SendToBack()
                Next
            End If
            PerformLayout()
        End Sub

        ' the native control takes a new size at once, even under SuspendLayout: a child anchored to its right or bottom
        ' edge keeps its distance from that edge
        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            If Inner IsNot Nothing Then Inner.Size = DisplayRectangle.Size
            MyBase.OnSizeChanged(e)
        End Sub

        ' as in the framework, a control loads with the form it is put on, or when it is added to one that has loaded, and not
        ' at its first showing (Windows Forms): the controls inside it load after it, tabs not shown yet included
        Private Carregado As Boolean

        Protected Overrides Sub OnLoad(e As EventArgs)
            If Carregado Then Return
            Carregado = True
            MyBase.OnLoad(e)
            Carregar(Me)
        End Sub

        Private Shared Sub Carregar(c As SWF.Control)
            For Each f As SWF.Control In If(TypeOf c Is TabControl, CType(c, TabControl).Paginas, c.Controls.Cast(Of SWF.Control)()).ToList()
                If TypeOf f Is Control Then CType(f, Control).OnLoad(EventArgs.Empty) Else Carregar(f)
            Next
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            OnLoad(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            Dim p = Parent
            While p IsNot Nothing AndAlso Not TypeOf p Is Control
                p = p.Parent
            End While
            If p IsNot Nothing AndAlso CType(p, Control).Carregado Then OnLoad(EventArgs.Empty)
        End Sub

        ' Visible is the control's own setting, as in the framework, and not Windows Forms' (False while a parent is hidden)
        Private mVisivel As Boolean = True

        Protected Overrides Sub SetVisibleCore(value As Boolean)
            mVisivel = value
            MyBase.SetVisibleCore(value)
        End Sub

        Public Shadows Property Visible As Boolean
            Get
                Return mVisivel
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property

        ' makes c the native control this Gizmox control shows; its events are re-raised on Me
        Protected Sub Hospedar(c As SWF.Control)
            Inner = c
            c.Dock = SWF.DockStyle.Fill
            MyBase.Controls.Add(c)
            AddHandler c.Click, Sub(s, e) OnClick(e)
            AddHandler c.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler c.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler c.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler c.TextChanged, Sub(s, e)
                                          Ajustar()
                                          OnTextChanged(e)
                                      End Sub
        End Sub

        Private mAutoSize As Boolean

        ' AutoSize: the control takes its native control's preferred size
        Public Overrides Property AutoSize As Boolean
            Get
                Return mAutoSize
            End Get
            Set(value As Boolean)
                mAutoSize = value
                Ajustar()
            End Set
        End Property

        Private Sub Ajustar()
            If mAutoSize AndAlso Inner IsNot Nothing Then Size = Inner.PreferredSize
        End Sub

        Public Property CustomTemplate As String Implements Component.CustomTemplate
            Get
                Return mCustomTemplate
            End Get
            Set(value As String)
                mCustomTemplate = If(value, "")
            End Set
        End Property

        Private Property ComponentTag As Object Implements Component.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property

        Public Property CustomStyle As String = ""
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth
        Public Property AllowDrag As Boolean
        Public Shadows Property AutoValidate As AutoValidate

        Public ReadOnly Property Context As HostContext
            Get
                Return Host.Contexto
            End Get
        End Property

        Public ReadOnly Property Session As HostSession
            Get
                Return Host.Sessao
            End Get
        End Property

        Public Shadows ReadOnly Property Controls As ControlCollection
            Get
                If mControls Is Nothing Then mControls = CriarControls()
                Return mControls
            End Get
        End Property

        Protected Overridable Function CriarControls() As ControlCollection
            Return New ControlCollection(Me)
        End Function

        Public Shadows ReadOnly Property HasChildren As Boolean
            Get
                Return Controls.Count > 0
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                Return If(Inner Is Nothing, MyBase.Text, Inner.Text)
            End Get
            Set(value As String)
                If Inner Is Nothing Then MyBase.Text = value Else Inner.Text = If(value, "") ' Mono's masked box throws on Nothing
            End Set
        End Property

        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor ' the native control asks its parent for the ambient colour
            End Get
            Set(value As Color)
                MyBase.BackColor = value
                If Inner IsNot Nothing Then
                    Try
                        Inner.BackColor = value
                    Catch ex As ArgumentException ' a native control refusing transparent colours keeps its own
                    End Try
                End If
            End Set
        End Property

        Public Shadows Property Dock As DockStyle
            Get
                Return CType(MyBase.Dock, DockStyle)
            End Get
            Set(value As DockStyle)
                MyBase.Dock = CType(value, SWF.DockStyle)
            End Set
        End Property

        Public Shadows Property Anchor As AnchorStyles
            Get
                Return CType(MyBase.Anchor, AnchorStyles)
            End Get
            Set(value As AnchorStyles)
                MyBase.Anchor = CType(value, SWF.AnchorStyles)
            End Set
        End Property

        ' no margin unless the designer sets one (Windows Forms: 3 px a side, which a table or flow leaves around its children)
        Protected Overrides ReadOnly Property DefaultMargin As SWF.Padding
            Get
                Return SWF.Padding.Empty
            End Get
        End Property

        Public Shadows Property Margin As Padding
            Get
                Return MyBase.Margin
            End Get
            Set(value As Padding)
                MyBase.Margin = value
            End Set
        End Property

        Public Shadows Property Padding As Padding
            Get
                Return Alvo.Padding
            End Get
            Set(value As Padding)
                If Inner Is Nothing Then MyBase.Padding = value Else Inner.Padding = value
            End Set
        End Property

        ' border drawing styles the native controls lack become the nearest native one
        Public Shadows Property BorderStyle As BorderStyle
            Get
                Return mBorderStyle
            End Get
            Set(value As BorderStyle)
                mBorderStyle = value
                Dim b As SWF.BorderStyle
                Select Case value
                    Case BorderStyle.None, BorderStyle.Clear : b = SWF.BorderStyle.None
                    Case BorderStyle.Fixed3D, BorderStyle.FixedSingle3D, BorderStyle.Inset, BorderStyle.Outset : b = SWF.BorderStyle.Fixed3D
                    Case Else : b = SWF.BorderStyle.FixedSingle
                End Select
                Dim p = If(Inner Is Nothing, Nothing, Inner.GetType().GetProperty("BorderStyle", GetType(SWF.BorderStyle)))
                If p Is Nothing Then MyBase.BorderStyle = b Else p.SetValue(Inner, b, Nothing)
            End Set
        End Property

        ' the native control showing this one
        Private ReadOnly Property Alvo As SWF.Control
            Get
                Return If(Inner, CType(Me, SWF.Control))
            End Get
        End Property

        Public Shadows Property BackgroundImage As ResourceHandle
            Get
                Return mImagem
            End Get
            Set(value As ResourceHandle)
                mImagem = value
                Dim a = Alvo
                a.BackgroundImage = If(value Is Nothing, Nothing, value.ToImage())
            End Set
        End Property

        Public Shadows Property BackgroundImageLayout As ImageLayout
            Get
                Return CType(Alvo.BackgroundImageLayout, ImageLayout)
            End Get
            Set(value As ImageLayout)
                Dim a = Alvo
                a.BackgroundImageLayout = CType(value, SWF.ImageLayout)
            End Set
        End Property

        ' bindings go to the native control, whose change events they follow
        Public Shadows ReadOnly Property DataBindings As Bindings
            Get
                Return New Bindings(Alvo)
            End Get
        End Property

        Public Class Bindings
            Private ReadOnly c As SWF.Control
            Friend Sub New(c As SWF.Control)
                Me.c = c
            End Sub
            Public Sub Clear()
                c.DataBindings.Clear()
            End Sub
            ' Mono's binding throws pushing a NULL column into a masked box unless formatting is on
            Public Function Add(propertyName As String, dataSource As Object, dataMember As String) As SWF.Binding
                Return c.DataBindings.Add(propertyName, dataSource, dataMember, TypeOf c Is SWF.MaskedTextBox)
            End Function
            Public Function Add(propertyName As String, dataSource As Object, dataMember As String, formattingEnabled As Boolean, updateMode As DataSourceUpdateMode) As SWF.Binding
                Return c.DataBindings.Add(propertyName, dataSource, dataMember, formattingEnabled, CType(updateMode, SWF.DataSourceUpdateMode))
            End Function
        End Class

        Public Shadows Function Focus() As Boolean
            Return If(Inner Is Nothing, MyBase.Focus(), Inner.Focus())
        End Function

        ' the Gizmox controls held by a control (natively: in ChildHost.Controls)
        Public Shadows Class ControlCollection
            Implements IEnumerable

            Protected ReadOnly Dono As Control

            Public Sub New(dono As Control)
                Me.Dono = dono
            End Sub

            Protected ReadOnly Property Nativa As SWF.Control.ControlCollection
                Get
                    Return Dono.ChildHost.Controls
                End Get
            End Property

            Protected Overridable Function Lista() As List(Of Control)
                Return Nativa.OfType(Of Control)().ToList()
            End Function

            Public Overridable Sub Add(c As SWF.Control)
                Nativa.Add(c)
            End Sub

            Public Sub Clear()
                For Each c In Lista() : Nativa.Remove(c) : Next
            End Sub

            Public ReadOnly Property Count As Integer
                Get
                    Return Lista().Count
                End Get
            End Property

            Default Public ReadOnly Property Item(i As Integer) As Control
                Get
                    Return Lista()(i)
                End Get
            End Property

            Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                Return Lista().GetEnumerator()
            End Function
        End Class
    End Class

End Namespace
