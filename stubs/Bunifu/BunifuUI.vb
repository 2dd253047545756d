' Stand-in for the Bunifu.Framework.UI control library, which can't be had here. Each control is
' built on the matching Windows Forms control and holds only the members that PlayLot sets or
' calls; the look (hover colours, icons, zoom) is kept as plain properties.
Imports System.Drawing.Drawing2D

Namespace Bunifu.Framework.UI

    ''' <summary>
    ''' A check box without caption that raises OnChange when the user toggles it; Checked set by the
    ''' program raises nothing, so a handler may set it back.
    ''' </summary>
    Public Class BunifuCheckbox
        Inherits CheckBox
        Public Event OnChange As EventHandler

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent OnChange(Me, e)
        End Sub
    End Class

    Public Class BunifuCustomDataGrid
        Inherits DataGridView

        Public Property HeaderBgColor As Color
            Get
                Return ColumnHeadersDefaultCellStyle.BackColor
            End Get
            Set(value As Color)
                ColumnHeadersDefaultCellStyle.BackColor = value
            End Set
        End Property

        Public Property HeaderForeColor As Color
            Get
                Return ColumnHeadersDefaultCellStyle.ForeColor
            End Get
            Set(value As Color)
                ColumnHeadersDefaultCellStyle.ForeColor = value
            End Set
        End Property

        Public Shadows Property DoubleBuffered As Boolean
            Get
                Return MyBase.DoubleBuffered
            End Get
            Set(value As Boolean)
                MyBase.DoubleBuffered = value
            End Set
        End Property

        Protected Overrides Function CreateRowsInstance() As DataGridViewRowCollection
            Return New FilasCompletas(Me)
        End Function

        ''' <summary>
        ''' Rows.Add(values) joins the row with its values already in place, as on .NET, so that the
        ''' grid's events never see a new row still empty (Mono fills it after adding it).
        ''' </summary>
        Private Class FilasCompletas
            Inherits DataGridViewRowCollection

            Public Sub New(grid As DataGridView)
                MyBase.New(grid)
            End Sub

            Public Overloads Overrides Function Add(ParamArray values() As Object) As Integer
                Dim fila As New DataGridViewRow()
                fila.CreateCells(DataGridView, values)
                Return Add(fila)
            End Function
        End Class
    End Class

    Public Class BunifuCustomLabel
        Inherits Label
    End Class

    ''' <summary>A date picker; its colours are kept as plain properties, as Mono's picker paints white only.</summary>
    Public Class BunifuDatepicker
        Inherits DateTimePicker
        Public Property BorderRadius As Integer
        Public Shadows Property BackColor As Color
        Public Shadows Property ForeColor As Color

        Public Property FormatCustom As String
            Get
                Return CustomFormat
            End Get
            Set(value As String)
                CustomFormat = value
            End Set
        End Property
    End Class

    ''' <summary>Rounds the corners of its target control with the given radius.</summary>
    Public Class BunifuElipse
        Inherits Component
        Private WithEvents objetivo As Control
        Public Property ElipseRadius As Integer

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property TargetControl As Control
            Get
                Return objetivo
            End Get
            Set(value As Control)
                objetivo = value
                Redondear()
            End Set
        End Property

        Private Sub Redondear() Handles objetivo.Resize
            Dim d = ElipseRadius * 2
            If objetivo Is Nothing OrElse d <= 0 Then Exit Sub
            Dim w = objetivo.Width, h = objetivo.Height
            Dim forma As New GraphicsPath()
            forma.AddArc(0, 0, d, d, 180, 90)
            forma.AddArc(w - d, 0, d, d, 270, 90)
            forma.AddArc(w - d, h - d, d, d, 0, 90)
            forma.AddArc(0, h - d, d, d, 90, 90)
            forma.CloseFigure()
            objetivo.Region = New Region(forma)
        End Sub
    End Class

    ''' <summary>A flat button: ButtonText, Normalcolor, Textcolor and TextFont are its text and colours.</summary>
    Public Class BunifuFlatButton
        Inherits Button
        Public Property OnHoverTextColor As Color
        Public Property Iconcolor As Color
        Public Property DisabledColor As Color
        Public Property Iconimage As Image
        Public Property Iconimage_Selected As Image
        Public Property Iconimage_right As Image
        Public Property Iconimage_right_Selected As Image
        Public Property BorderRadius As Integer
        Public Property IconMarginLeft As Integer
        Public Property IconMarginRight As Integer
        Public Property IconRightVisible As Boolean
        Public Property IconVisible As Boolean
        Public Property IsTab As Boolean
        Public Property selected As Boolean
        Public Property IconRightZoom As Double
        Public Property IconZoom As Double

        Public Sub New()
            FlatStyle = FlatStyle.Flat
            FlatAppearance.BorderSize = 0
        End Sub

        Public Property ButtonText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Property Normalcolor As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property

        Public Property OnHovercolor As Color
            Get
                Return FlatAppearance.MouseOverBackColor
            End Get
            Set(value As Color)
                FlatAppearance.MouseOverBackColor = value
            End Set
        End Property

        Public Property Activecolor As Color
            Get
                Return FlatAppearance.MouseDownBackColor
            End Get
            Set(value As Color)
                FlatAppearance.MouseDownBackColor = value
            End Set
        End Property

        Public Property Textcolor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property

        Public Property TextFont As Font
            Get
                Return Font
            End Get
            Set(value As Font)
                Font = value
            End Set
        End Property
    End Class

    Public Class BunifuFormFadeTransition
        Inherits Component
        Public Property Delay As Integer

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    ''' <summary>A panel painted with a gradient from its top-left colour to its bottom-right one.</summary>
    Public Class BunifuGradientPanel
        Inherits Panel
        Public Property GradientTopLeft As Color
        Public Property GradientTopRight As Color
        Public Property GradientBottomLeft As Color
        Public Property GradientBottomRight As Color
        Public Property Quality As Integer

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            If Width > 0 AndAlso Height > 0 Then
                Using pincel As New LinearGradientBrush(ClientRectangle, GradientTopLeft, GradientBottomRight, LinearGradientMode.ForwardDiagonal)
                    e.Graphics.FillRectangle(pincel, ClientRectangle)
                End Using
            End If
        End Sub
    End Class

    Public Class BunifuImageButton
        Inherits PictureBox
        Public Property ImageActive As Image
        Public Property Zoom As Integer
    End Class

    Public Class BunifuMaterialTextbox
        Inherits TextBox
    End Class

    ''' <summary>A text box whose isPassword hides what is typed.</summary>
    Public Class BunifuMetroTextbox
        Inherits TextBox
        Public Property BorderColorFocused As Color
        Public Property BorderColorIdle As Color
        Public Property BorderColorMouseHover As Color
        Public Property BorderThickness As Integer

        Public Property isPassword As Boolean
            Get
                Return PasswordChar <> ControlChars.NullChar
            End Get
            Set(value As Boolean)
                PasswordChar = If(value, "*"c, ControlChars.NullChar)
            End Set
        End Property
    End Class

    Public Class BunifuTextbox
        Inherits TextBox
        Public Property Icon As Image
    End Class

End Namespace
