' Stand-in for the Bunifu UI controls (not served by any registry): plain Windows Forms controls
' with only the members that the project's Designers set and its code calls.
Imports System.Drawing.Drawing2D

Namespace Bunifu.Framework.UI

    ''' <summary>A DataGridView whose header colours come from HeaderBgColor/HeaderForeColor.</summary>
    Public Class BunifuCustomDataGrid
        Inherits DataGridView

        Public Property HeaderBgColor As Color
            Get
                Return ColumnHeadersDefaultCellStyle.BackColor
            End Get
            Set(value As Color)
                EnableHeadersVisualStyles = False
                ColumnHeadersDefaultCellStyle.BackColor = value
            End Set
        End Property

        Public Property HeaderForeColor As Color
            Get
                Return ColumnHeadersDefaultCellStyle.ForeColor
            End Get
            Set(value As Color)
                EnableHeadersVisualStyles = False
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

        ''' <summary>
        ''' Rows that keep, as Windows Forms does, only the values that the columns hold when a row is
        ''' added with more values than columns (Mono's grid adds cells past the last column and fails).
        ''' </summary>
        Protected Overrides Function CreateRowsInstance() As DataGridViewRowCollection
            Return New Linhas(Me)
        End Function

        Private Class Linhas
            Inherits DataGridViewRowCollection

            Public Sub New(grid As DataGridView)
                MyBase.New(grid)
            End Sub

            Public Overrides Function Add(ParamArray values As Object()) As Integer
                Return MyBase.Add(values.Take(DataGridView.Columns.Count).ToArray())
            End Function
        End Class
    End Class

    ''' <summary>A flat rounded button: the Idle* look, the Active* look while the mouse is over it.</summary>
    Public Class BunifuThinButton2
        Inherits HoverControl

        Public Property ActiveBorderThickness As Integer = 1
        Public Property ActiveCornerRadius As Integer = 20
        Public Property ActiveFillColor As Color = Color.SeaGreen
        Public Property ActiveForecolor As Color = Color.White
        Public Property ActiveLineColor As Color = Color.SeaGreen
        Public Property IdleBorderThickness As Integer = 1
        Public Property IdleCornerRadius As Integer = 20
        Public Property IdleFillColor As Color = Color.White
        Public Property IdleForecolor As Color = Color.SeaGreen
        Public Property IdleLineColor As Color = Color.SeaGreen
        Public Property TextAlign As ContentAlignment = ContentAlignment.MiddleCenter

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property ButtonText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim active = Hover AndAlso Enabled
            Dim thickness = If(active, ActiveBorderThickness, IdleBorderThickness)
            Dim rect = New Rectangle(thickness \ 2, thickness \ 2, Width - thickness - 1, Height - thickness - 1)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Using path = RoundedRectangle(rect, If(active, ActiveCornerRadius, IdleCornerRadius)),
                  fill As New SolidBrush(If(active, ActiveFillColor, IdleFillColor)),
                  line As New Pen(If(active, ActiveLineColor, IdleLineColor), Math.Max(thickness, 1))
                e.Graphics.FillPath(fill, path)
                e.Graphics.DrawPath(line, path)
            End Using
            Dim flags = TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis Or AlignmentFlags(TextAlign)
            TextRenderer.DrawText(e.Graphics, Text, Font, rect, If(Enabled, If(active, ActiveForecolor, IdleForecolor), SystemColors.GrayText), flags)
        End Sub
    End Class

    ''' <summary>A coloured tile with an image over a label; colorActive while the mouse is over it.</summary>
    Public Class BunifuTileButton
        Inherits HoverControl

        Private _image As Image
        Public Property color As Color = Color.SeaGreen
        Public Property colorActive As Color = Color.MediumSeaGreen
        ''' <summary>Distance in pixels from the top to the image.</summary>
        Public Property ImagePosition As Integer = 20
        ''' <summary>Image height as a percentage of the tile's height.</summary>
        Public Property ImageZoom As Integer = 50
        ''' <summary>Distance in pixels from the bottom to the label.</summary>
        Public Property LabelPosition As Integer = 40

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property LabelText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
                Invalidate()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using fill As New SolidBrush(If(Hover AndAlso Enabled, colorActive, color))
                e.Graphics.FillRectangle(fill, ClientRectangle)
            End Using
            If _image IsNot Nothing AndAlso _image.Height > 0 Then
                Dim h = Height * ImageZoom \ 100
                Dim w = _image.Width * h \ _image.Height
                e.Graphics.DrawImage(_image, New Rectangle((Width - w) \ 2, ImagePosition, w, h))
            End If
            Dim labelTop = Height - LabelPosition - Font.Height \ 2
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(0, labelTop, Width, Font.Height * 2), If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.HorizontalCenter Or TextFormatFlags.Top)
        End Sub
    End Class

    ''' <summary>A borderless text box over a line, showing HintText while empty; OnValueChanged fires as the text changes.</summary>
    Public Class BunifuMaterialTextbox
        Inherits HoverControl

        Private ReadOnly _box As New TextBox With {.BorderStyle = BorderStyle.None}
        Private ReadOnly _hint As New Label With {.AutoSize = False}
        Public Property LineFocusedColor As Color = Color.Blue
        Public Property LineIdleColor As Color = Color.Gray
        Public Property LineMouseHoverColor As Color = Color.Blue
        Public Property LineThickness As Integer = 3
        Public Event OnValueChanged(sender As Object, e As EventArgs)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
            Controls.Add(_hint)
            Controls.Add(_box)
            _hint.ForeColor = Color.Empty
            AddHandler _box.TextChanged, Sub(s, e)
                                             MyBase.Text = _box.Text
                                             ShowHint()
                                             RaiseEvent OnValueChanged(Me, e)
                                         End Sub
            AddHandler _box.GotFocus, AddressOf FocusChanged
            AddHandler _box.LostFocus, AddressOf FocusChanged
            AddHandler _hint.Click, Sub() _box.Focus()
            AddHandler _box.MouseEnter, Sub() OnMouseEnter(EventArgs.Empty)
            AddHandler _box.MouseLeave, Sub() OnMouseLeave(EventArgs.Empty)
        End Sub

        Public Property HintText As String
            Get
                Return _hint.Text
            End Get
            Set(value As String)
                _hint.Text = value
            End Set
        End Property

        Public Property HintForeColor As Color
            Get
                Return _hint.ForeColor
            End Get
            Set(value As Color)
                _hint.ForeColor = value
            End Set
        End Property

        Public Property isPassword As Boolean
            Get
                Return _box.UseSystemPasswordChar
            End Get
            Set(value As Boolean)
                _box.UseSystemPasswordChar = value
            End Set
        End Property

        Public Property TextAlign As HorizontalAlignment
            Get
                Return _box.TextAlign
            End Get
            Set(value As HorizontalAlignment)
                _box.TextAlign = value
                _hint.TextAlign = If(value = HorizontalAlignment.Center, ContentAlignment.MiddleCenter, If(value = HorizontalAlignment.Right, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft))
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return _box.Text
            End Get
            Set(value As String)
                _box.Text = value
            End Set
        End Property

        Private Sub FocusChanged(sender As Object, e As EventArgs)
            ShowHint()
            Invalidate()
        End Sub

        Private Sub ShowHint()
            _hint.Visible = _box.Text.Length = 0 AndAlso Not _box.Focused
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            _box.Font = Font
            _hint.Font = Font
            OnLayout(New LayoutEventArgs(Me, "Font"))
        End Sub

        Protected Overrides Sub OnForeColorChanged(e As EventArgs)
            MyBase.OnForeColorChanged(e)
            _box.ForeColor = ForeColor
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            _box.BackColor = BackColor
            _hint.BackColor = BackColor
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim top = Math.Max(0, (Height - LineThickness - _box.Height) \ 2)
            _box.SetBounds(0, top, Width, _box.Height)
            _hint.SetBounds(0, top, Width, _box.Height)
            ShowHint()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            _box.Focus()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using line As New SolidBrush(If(_box.Focused, LineFocusedColor, If(Hover, LineMouseHoverColor, LineIdleColor)))
                e.Graphics.FillRectangle(line, 0, Height - LineThickness, Width, LineThickness)
            End Using
        End Sub
    End Class

    ''' <summary>A horizontal or vertical line.</summary>
    Public Class BunifuSeparator
        Inherits Control

        Public Property LineColor As Color = Color.Gray
        Public Property LineThickness As Integer = 1
        ''' <summary>Alpha of the line, 0 to 255.</summary>
        Public Property Transparency As Integer = 255
        Public Property Vertical As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using line As New SolidBrush(Color.FromArgb(Math.Max(0, Math.Min(255, Transparency)), LineColor))
                If Vertical Then
                    e.Graphics.FillRectangle(line, (Width - LineThickness) \ 2, 0, LineThickness, Height)
                Else
                    e.Graphics.FillRectangle(line, 0, (Height - LineThickness) \ 2, Width, LineThickness)
                End If
            End Using
        End Sub
    End Class

    ''' <summary>A ring filled in proportion to Value/MaxValue, with the percentage in the middle.</summary>
    Public Class BunifuCircleProgressbar
        Inherits Control

        Private _value As Integer
        Private _maxValue As Integer = 100
        Public Property animated As Boolean
        Public Property animationIterval As Integer = 1
        Public Property animationSpeed As Integer = 1
        Public Property LabelVisible As Boolean = True
        Public Property LineProgressThickness As Integer = 10
        Public Property LineThickness As Integer = 10
        Public Property ProgressColor As Color = Color.SeaGreen
        Public Property ProgressBackColor As Color = Color.Gainsboro

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                _value = Math.Max(0, Math.Min(value, _maxValue))
                Invalidate()
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return _maxValue
            End Get
            Set(value As Integer)
                _maxValue = Math.Max(1, value)
                If _value > _maxValue Then _value = _maxValue
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim pad = Math.Max(LineThickness, LineProgressThickness) \ 2 + 1
            Dim side = Math.Min(Width, Height) - 2 * pad
            If side <= 0 Then Return
            Dim ring = New Rectangle((Width - side) \ 2, (Height - side) \ 2, side, side)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Using back As New Pen(ProgressBackColor, LineThickness), fore As New Pen(ProgressColor, LineProgressThickness)
                e.Graphics.DrawEllipse(back, ring)
                e.Graphics.DrawArc(fore, ring, -90, 360.0F * _value / _maxValue)
            End Using
            If LabelVisible Then
                TextRenderer.DrawText(e.Graphics, (_value * 100 \ _maxValue) & "%", Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
    End Class

    ''' <summary>A control drawn one way while the mouse is over it and another way otherwise.</summary>
    Public MustInherit Class HoverControl
        Inherits Control

        Protected Hover As Boolean

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            Hover = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            Hover = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            Invalidate()
            MyBase.OnEnabledChanged(e)
        End Sub
    End Class

    Friend Module Drawing
        Friend Function RoundedRectangle(rect As Rectangle, radius As Integer) As GraphicsPath
            Dim path As New GraphicsPath()
            Dim d = Math.Max(1, Math.Min(radius * 2, Math.Min(rect.Width, rect.Height)))
            path.AddArc(rect.X, rect.Y, d, d, 180, 90)
            path.AddArc(rect.Right - d, rect.Y, d, d, 270, 90)
            path.AddArc(rect.Right - d, rect.Bottom - d, d, d, 0, 90)
            path.AddArc(rect.X, rect.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
            Return path
        End Function

        Friend Function AlignmentFlags(align As ContentAlignment) As TextFormatFlags
            Dim flags As TextFormatFlags
            Select Case align
                Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft : flags = TextFormatFlags.Left
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight : flags = TextFormatFlags.Right
                Case Else : flags = TextFormatFlags.HorizontalCenter
            End Select
            Select Case align
                Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight : flags = flags Or TextFormatFlags.Top
                Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight : flags = flags Or TextFormatFlags.Bottom
                Case Else : flags = flags Or TextFormatFlags.VerticalCenter
            End Select
            Return flags
        End Function
    End Module
End Namespace
