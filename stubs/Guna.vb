' Stand-in for Guna.UI2.WinForms and Guna.Charts.WinForms (not served here): the controls the designers declare,
' derived from the matching Windows Forms controls, with the members the designers and the code use.
Imports System.Drawing.Drawing2D

Namespace Global.Guna.UI2.WinForms.Enums
    Public Enum DataGridViewPresetThemes
        White
        Light
        LightBlue
        LightGrid
        LightestGray
        VSTwoThousandTen
        Guna_Royal
        Custom
    End Enum
    Public Enum ShadowMode
        Circle
    End Enum
End Namespace

Namespace Global.Guna.UI2.WinForms
    Public Class ShadowDecoration
        Public Property BorderRadius As Integer
        Public Property Mode As Enums.ShadowMode
    End Class
    Public Class ButtonState
        Public Property BorderColor As Color
        Public Property CustomBorderColor As Color
        Public Property FillColor As Color
        Public Property ForeColor As Color
    End Class
    Public Class TextBoxState
        Public Property BorderColor As Color
        Public Property FillColor As Color
        Public Property ForeColor As Color
        Public Property PlaceholderForeColor As Color
    End Class
    Public Class CheckBoxState
        Public Property BorderColor As Color
        Public Property BorderRadius As Integer
        Public Property BorderThickness As Integer
        Public Property FillColor As Color
    End Class
    Public Class ToggleState
        Public Property BorderColor As Color
        Public Property FillColor As Color
        Public Property InnerBorderColor As Color
        Public Property InnerColor As Color
    End Class

    Public Class Guna2Button : Inherits Button
        Public Property Animated As Boolean
        ''' <summary>
        ''' BorderRadius, Animated and ShadowDecoration are only held. The button is drawn as a flat
        ''' Windows Forms button with square corners and no shadow, whereas Guna2Button rounds its
        ''' corners by BorderRadius.
        ''' </summary>
        Public Property BorderRadius As Integer
        Public Property DisabledState As New ButtonState
        Public Property ShadowDecoration As New ShadowDecoration
        Public Sub New()
            FlatStyle = FlatStyle.Flat
            FlatAppearance.BorderSize = 0
        End Sub
        Public Property FillColor As Color
            Get
                Return BackColor
            End Get
            Set(v As Color)
                BackColor = v
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return FlatAppearance.BorderColor
            End Get
            Set(v As Color)
                FlatAppearance.BorderColor = v
            End Set
        End Property
        Public Property BorderThickness As Integer
            Get
                Return FlatAppearance.BorderSize
            End Get
            Set(v As Integer)
                FlatAppearance.BorderSize = v
            End Set
        End Property
    End Class

    Public Class Guna2TextBox : Inherits TextBox
        Public Property AutoScroll As Boolean
        Public Property BorderColor As Color
        Public Property BorderRadius As Integer
        ''' <summary>
        ''' PlaceholderText is only held, so an empty box shows nothing, unlike Guna2TextBox, which
        ''' draws the placeholder while the text is empty. BorderRadius and the hover, focus and
        ''' disabled state colours are likewise never applied.
        ''' </summary>
        Public Property PlaceholderText As String
        Public Property DisabledState As New TextBoxState
        Public Property FocusedState As New TextBoxState
        Public Property HoverState As New TextBoxState
        Public Property DefaultText As String
            Get
                Return Text
            End Get
            Set(v As String)
                Text = v
            End Set
        End Property
        Public Property FillColor As Color
            Get
                Return BackColor
            End Get
            Set(v As Color)
                BackColor = v
            End Set
        End Property
    End Class

    Public Class Guna2ComboBox : Inherits ComboBox
        Public Property BorderColor As Color
        Public Property BorderRadius As Integer
        Public Property FocusedColor As Color
        Public Property FocusedState As New TextBoxState
        Public Property HoverState As New TextBoxState
        ' The colour around the box (Transparent in the designers), held: a ComboBox cannot take it.
        Public Shadows Property BackColor As Color
        Public Property StartIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(v As Integer)
                If v < Items.Count Then SelectedIndex = v
            End Set
        End Property
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            Dim sel = (e.State And DrawItemState.Selected) = DrawItemState.Selected
            e.Graphics.FillRectangle(If(sel, SystemBrushes.Highlight, Brushes.White), e.Bounds)
            If e.Index >= 0 Then TextRenderer.DrawText(e.Graphics, Items(e.Index).ToString, Font, e.Bounds, If(sel, SystemColors.HighlightText, ForeColor), TextFormatFlags.VerticalCenter)
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    Public Class Guna2Panel : Inherits Panel
        Public Property BorderColor As Color
        Public Property BorderRadius As Integer
        Public Property BorderThickness As Integer
        ''' <summary>
        ''' BorderRadius is ignored here, so the border is always a square rectangle, while
        ''' Guna2Panel rounds its corners and clips its fill by BorderRadius.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If BorderThickness > 0 Then
                Using p As New Pen(BorderColor, BorderThickness)
                    e.Graphics.DrawRectangle(p, BorderThickness \ 2, BorderThickness \ 2, Width - BorderThickness, Height - BorderThickness)
                End Using
            End If
        End Sub
    End Class

    Public Class Guna2PictureBox : Inherits PictureBox
        Public Property ImageRotate As Single
    End Class

    ' A check box drawn as a filled square in the colours of its state, with a white tick when checked.
    Public Class Guna2CustomCheckBox : Inherits CheckBox
        Public Property Animated As Boolean
        Public Property CheckedState As New CheckBoxState
        Public Property UncheckedState As New CheckBoxState
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim s = If(Checked, CheckedState, UncheckedState)
            Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
            e.Graphics.Clear(If(Parent Is Nothing, BackColor, Parent.BackColor))
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Using b As New SolidBrush(s.FillColor), p As New Pen(s.BorderColor, Math.Max(1, s.BorderThickness))
                e.Graphics.FillRectangle(b, r)
                e.Graphics.DrawRectangle(p, r)
            End Using
            If Checked Then
                Using p As New Pen(Color.White, Math.Max(2, Width \ 10))
                    e.Graphics.DrawLines(p, {New PointF(Width * 0.22F, Height * 0.52F), New PointF(Width * 0.42F, Height * 0.72F), New PointF(Width * 0.78F, Height * 0.3F)})
                End Using
            End If
        End Sub
    End Class

    ' A switch drawn as a rounded track in the colours of its state, with its knob right when checked.
    Public Class Guna2ToggleSwitch : Inherits CheckBox
        Public Property CheckedState As New ToggleState
        Public Property UncheckedState As New ToggleState
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim s = If(Checked, CheckedState, UncheckedState)
            Dim h = Height - 1
            e.Graphics.Clear(BackColor)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Using path As New GraphicsPath, b As New SolidBrush(s.FillColor), p As New Pen(s.BorderColor)
                path.AddArc(0, 0, h, h, 90, 180)
                path.AddArc(Width - 1 - h, 0, h, h, 270, 180)
                path.CloseFigure()
                e.Graphics.FillPath(b, path)
                e.Graphics.DrawPath(p, path)
            End Using
            Dim k = If(Checked, Width - 1 - h, 0) + 4
            Using b As New SolidBrush(s.InnerColor), p As New Pen(s.InnerBorderColor)
                e.Graphics.FillEllipse(b, k, 4, h - 8, h - 8)
                e.Graphics.DrawEllipse(p, k, 4, h - 8, h - 8)
            End Using
        End Sub
    End Class

    ' A ring in FillColor with the arc of Value (0 to 100) in ProgressColor to ProgressColor2 and the value as text.
    Public Class Guna2CircleProgressBar : Inherits Control
        Private _value As Integer
        Public Property Minimum As Integer
        Public Property FillColor As Color
        Public Property ProgressColor As Color
        Public Property ProgressColor2 As Color
        Public Property ShowText As Boolean
        Public Property ShadowDecoration As New ShadowDecoration
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Transparent
        End Sub
        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(v As Integer)
                _value = v
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim t = Math.Max(4, Width \ 12)
            Dim r As New Rectangle(t \ 2 + 1, t \ 2 + 1, Width - t - 2, Height - t - 2)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Using p As New Pen(FillColor, t)
                e.Graphics.DrawEllipse(p, r)
            End Using
            Using b As New LinearGradientBrush(ClientRectangle, ProgressColor, ProgressColor2, LinearGradientMode.ForwardDiagonal), p As New Pen(b, t)
                ' This bar has no Maximum, and the scale is fixed at 100: with Minimum 0 a Value
                ' of 40 sweeps 360 × 40 / 100 = 144 degrees, a value above 100 fills the ring, and
                ' one at or below Minimum draws no arc. ShadowDecoration is held but no shadow is
                ' painted.
                e.Graphics.DrawArc(p, r, -90, 360.0F * Math.Max(0, Math.Min(100, _value) - Minimum) / (100 - Minimum))
            End Using
            If ShowText Then TextRenderer.DrawText(e.Graphics, _value & "%", Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    ' A DataGridView whose ThemeStyle reads and writes the grid's own styles, so the theme colours and fonts apply.
    Public Class Guna2DataGridView : Inherits DataGridView
        ''' <summary>
        ''' Theme is only held and applies no preset colours, unlike Guna2DataGridView, so colours
        ''' and fonts reach the grid only through ThemeStyle.
        ''' </summary>
        Public Property Theme As Enums.DataGridViewPresetThemes
        Public ReadOnly Property ThemeStyle As DataGridViewThemeStyle
        Public Sub New()
            ThemeStyle = New DataGridViewThemeStyle(Me)
            EnableHeadersVisualStyles = False
        End Sub
    End Class
    Public Class DataGridViewThemeStyle
        Private g As DataGridView
        Public ReadOnly Property HeaderStyle As HeaderStyle
        Public ReadOnly Property RowsStyle As RowsStyle
        Public Sub New(grid As DataGridView)
            g = grid
            HeaderStyle = New HeaderStyle(grid)
            RowsStyle = New RowsStyle(grid)
        End Sub
        Public ReadOnly Property AlternatingRowsStyle As DataGridViewCellStyle
            Get
                Return g.AlternatingRowsDefaultCellStyle
            End Get
        End Property
        Public Property BackColor As Color
            Get
                Return g.BackgroundColor
            End Get
            Set(v As Color)
                g.BackgroundColor = v
            End Set
        End Property
        Public Property GridColor As Color
            Get
                Return g.GridColor
            End Get
            Set(v As Color)
                g.GridColor = v
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return g.ReadOnly
            End Get
            Set(v As Boolean)
                g.ReadOnly = v
            End Set
        End Property
    End Class
    Public Class HeaderStyle
        Private g As DataGridView
        Public Sub New(grid As DataGridView)
            g = grid
        End Sub
        Public Property BackColor As Color
            Get
                Return g.ColumnHeadersDefaultCellStyle.BackColor
            End Get
            Set(v As Color)
                g.ColumnHeadersDefaultCellStyle.BackColor = v
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return g.ColumnHeadersDefaultCellStyle.ForeColor
            End Get
            Set(v As Color)
                g.ColumnHeadersDefaultCellStyle.ForeColor = v
            End Set
        End Property
        Public Property Font As Font
            Get
                Return g.ColumnHeadersDefaultCellStyle.Font
            End Get
            Set(v As Font)
                g.ColumnHeadersDefaultCellStyle.Font = v
            End Set
        End Property
        Public Property BorderStyle As DataGridViewHeaderBorderStyle
            Get
                Return g.ColumnHeadersBorderStyle
            End Get
            Set(v As DataGridViewHeaderBorderStyle)
                g.ColumnHeadersBorderStyle = v
            End Set
        End Property
        Public Property HeaightSizeMode As DataGridViewColumnHeadersHeightSizeMode
            Get
                Return g.ColumnHeadersHeightSizeMode
            End Get
            Set(v As DataGridViewColumnHeadersHeightSizeMode)
                g.ColumnHeadersHeightSizeMode = v
            End Set
        End Property
        Public Property Height As Integer
            Get
                Return g.ColumnHeadersHeight
            End Get
            Set(v As Integer)
                g.ColumnHeadersHeight = v
            End Set
        End Property
    End Class
    Public Class RowsStyle
        Private g As DataGridView
        Public Sub New(grid As DataGridView)
            g = grid
        End Sub
        Public Property BackColor As Color
            Get
                Return g.DefaultCellStyle.BackColor
            End Get
            Set(v As Color)
                g.DefaultCellStyle.BackColor = v
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return g.DefaultCellStyle.ForeColor
            End Get
            Set(v As Color)
                g.DefaultCellStyle.ForeColor = v
            End Set
        End Property
        Public Property Font As Font
            Get
                Return g.DefaultCellStyle.Font
            End Get
            Set(v As Font)
                g.DefaultCellStyle.Font = v
            End Set
        End Property
        Public Property SelectionBackColor As Color
            Get
                Return g.DefaultCellStyle.SelectionBackColor
            End Get
            Set(v As Color)
                g.DefaultCellStyle.SelectionBackColor = v
            End Set
        End Property
        Public Property SelectionForeColor As Color
            Get
                Return g.DefaultCellStyle.SelectionForeColor
            End Get
            Set(v As Color)
                g.DefaultCellStyle.SelectionForeColor = v
            End Set
        End Property
        Public Property BorderStyle As DataGridViewCellBorderStyle
            Get
                Return g.CellBorderStyle
            End Get
            Set(v As DataGridViewCellBorderStyle)
                g.CellBorderStyle = v
            End Set
        End Property
        Public Property Height As Integer
            Get
                Return g.RowTemplate.Height
            End Get
            Set(v As Integer)
                g.RowTemplate.Height = v
            End Set
        End Property
    End Class
End Namespace

Namespace Global.Guna.Charts.Interfaces
    Public Interface IGunaDataset
        Property Label As String
    End Interface
End Namespace

Namespace Global.Guna.Charts.WinForms
    Public Enum ChartFontStyle
        Normal
        Bold
        Italic
    End Enum
    Public Class ChartFont
        Public Property FontName As String = "Arial"
        Public Property Size As Integer = 9
        Public Property Style As ChartFontStyle
    End Class
    Public Class Grid
        Public Property Color As Color
        Public Property ZeroLineColor As Color
    End Class
    Public Class Tick
        Public Property Font As New ChartFont
        Public Property ForeColor As Color
    End Class
    Public Class PointLabel
        Public Property Font As New ChartFont
    End Class
    Public Class Axis
        Public Property GridLines As New Grid
        Public Property Ticks As New Tick
        Public Property PointLabels As New PointLabel
    End Class
    Public Class Legend
        Public Property LabelFont As New ChartFont
    End Class
    Public Class Title
        Public Property Font As New ChartFont
    End Class
    Public Class Tooltips
        Public Property BodyFont As New ChartFont
        Public Property TitleFont As New ChartFont
    End Class
    Public Class Misc
        Public Property BarCornerRadius As Integer
    End Class

    Public Class LPoint
        Public Property Label As String
        Public Property Y As Double
    End Class
    Public Class LPointCollection : Inherits List(Of LPoint)
        Public Overloads Sub Add(label As String, y As Double)
            Add(New LPoint With {.Label = label, .Y = y})
        End Sub
    End Class

    Public Class GunaSplineDataset : Inherits System.ComponentModel.Component : Implements Interfaces.IGunaDataset
        Public Property Label As String Implements Interfaces.IGunaDataset.Label
        Public Property BorderColor As Color
        Public Property FillColor As Color
        Public Property BorderWidth As Integer = 3
        Public Property PointRadius As Integer = 3
        Public Property PointBorderWidth As Integer = 1
        Public Property PointBorderColors As New List(Of Color)
        Public Property PointFillColors As New List(Of Color)
        Public Property TargetChart As GunaChart
        Public Property DataPoints As New LPointCollection
    End Class

    ''' <summary>
    ''' Unlike in Guna Charts, this bar dataset does not implement IGunaDataset, so it cannot be
    ''' added to a chart's Datasets and is never drawn.
    ''' </summary>
    Public Class GunaBarDataset : Inherits System.ComponentModel.Component
        Public Property Label As String
        Public Property BarPercentage As Double
        Public Property BorderWidth As Integer
        Public Property BorderColors As New List(Of Color)
        Public Property FillColors As New List(Of Color)
    End Class

    ' Draws its spline datasets: legend on top, Y axis scaled from the values (0 included), the points' labels
    ' along the X axis, each dataset as a curve through its points with the area below in its FillColor.
    Public Class GunaChart : Inherits ScrollableControl
        Public Property Datasets As New List(Of Interfaces.IGunaDataset)
        Public Property XAxes As New Axis
        Public Property YAxes As New Axis
        Public Property ZAxes As New Axis
        Public Property Legend As New Legend
        Public Property Title As New Title
        Public Property Tooltips As New Tooltips
        Public Property Misc As New Misc
        Private Shared Palette As Color() = {Color.FromArgb(3, 169, 243), Color.FromArgb(255, 128, 0), Color.SeaGreen, Color.Crimson}

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Private Shared Function ToFont(f As ChartFont) As Font
            Return New Font(f.FontName, f.Size, If(f.Style = ChartFontStyle.Bold, FontStyle.Bold, If(f.Style = ChartFontStyle.Italic, FontStyle.Italic, FontStyle.Regular)))
        End Function

        Private Shared Function Colour(c As Color, fallback As Color) As Color
            Return If(c.IsEmpty, fallback, c)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            ' Only spline datasets are drawn. Title, Tooltips, ZAxes and Misc are held but never
            ' read, so no chart title or hover tooltips appear as they do in Guna Charts.
            Dim sets = Datasets.OfType(Of GunaSplineDataset).ToList
            Dim lines = sets.Select(Function(s, i) Colour(s.BorderColor, If(s.PointBorderColors.Count > 0, s.PointBorderColors(0), Palette(i Mod Palette.Length)))).ToList
            g.SmoothingMode = SmoothingMode.AntiAlias

            ' Legend
            Dim top As Single = 6
            Using f = ToFont(Legend.LabelFont)
                Dim x As Single = 10
                For i = 0 To sets.Count - 1
                    Using b As New SolidBrush(lines(i))
                        g.FillRectangle(b, x, top + 2, 28, f.Height - 4)
                    End Using
                    g.DrawString(sets(i).Label, f, Brushes.DimGray, x + 32, top)
                    x += 46 + g.MeasureString(sets(i).Label, f).Width
                Next
                top += f.Height + 8
            End Using

            ' Y range in round steps, 0 included
            Dim vals = sets.SelectMany(Function(s) s.DataPoints.Select(Function(p) p.Y)).ToList
            Dim yMin = If(vals.Count > 0, Math.Min(0, vals.Min), 0)
            Dim yMax = If(vals.Count > 0, Math.Max(0, vals.Max), 1)
            If yMax <= yMin Then yMax = yMin + 1
            Dim raw = (yMax - yMin) / 5
            Dim mag = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim stp = mag * If(raw / mag <= 1, 1, If(raw / mag <= 2, 2, If(raw / mag <= 5, 5, 10)))
            yMin = Math.Floor(yMin / stp) * stp
            yMax = Math.Ceiling(yMax / stp) * stp

            Using yf = ToFont(YAxes.Ticks.Font), xf = ToFont(XAxes.Ticks.Font),
                  yb As New SolidBrush(Colour(YAxes.Ticks.ForeColor, Color.Gray)), xb As New SolidBrush(Colour(XAxes.Ticks.ForeColor, Color.Gray)),
                  yp As New Pen(Colour(YAxes.GridLines.Color, Color.Gainsboro)), xp As New Pen(Colour(XAxes.GridLines.Color, Color.Gainsboro))
                Dim left As Single = 10
                For v = yMin To yMax + stp / 2 Step stp
                    left = Math.Max(left, g.MeasureString(v.ToString("0.##"), yf).Width + 10)
                Next
                Dim bottom As Single = Height - xf.Height - 10
                Dim right As Single = Width - 15
                If bottom <= top OrElse right <= left Then Return
                Dim py = Function(v As Double) CSng(bottom - (v - yMin) / (yMax - yMin) * (bottom - top))

                ' Y grid and labels
                For v = yMin To yMax + stp / 2 Step stp
                    g.DrawLine(yp, left, py(v), right, py(v))
                    Dim s = v.ToString("0.##")
                    g.DrawString(s, yf, yb, left - 4 - g.MeasureString(s, yf).Width, py(v) - yf.Height / 2)
                Next

                ' X grid and labels, thinned out so they do not overlap
                Dim n = If(sets.Count > 0, sets.Max(Function(s) s.DataPoints.Count), 0)
                If n = 0 Then Return
                Dim labels = sets.First(Function(s) s.DataPoints.Count = n).DataPoints.Select(Function(p) If(p.Label, "")).ToList
                Dim px = Function(i As Integer) CSng(left + (i + 0.5) * (right - left) / n)
                Dim widest = labels.Max(Function(s) g.MeasureString(s, xf).Width) + 8
                Dim every = Math.Max(1, CInt(Math.Ceiling(n * widest / (right - left))))
                For i = 0 To n - 1 Step every
                    g.DrawLine(xp, px(i), top, px(i), bottom)
                    g.DrawString(labels(i), xf, xb, px(i) - g.MeasureString(labels(i), xf).Width / 2, bottom + 4)
                Next

                ' Datasets
                For k = 0 To sets.Count - 1
                    Dim d = sets(k)
                    Dim pts = d.DataPoints.Select(Function(p, i) New PointF(px(i), py(p.Y))).ToArray
                    If pts.Length = 0 Then Continue For
                    If pts.Length > 1 AndAlso Not d.FillColor.IsEmpty AndAlso d.FillColor.A > 0 Then
                        Using path As New GraphicsPath, b As New SolidBrush(d.FillColor)
                            path.AddCurve(pts, 0.4F)
                            path.AddLine(pts(pts.Length - 1), New PointF(pts(pts.Length - 1).X, py(0)))
                            path.AddLine(New PointF(pts(pts.Length - 1).X, py(0)), New PointF(pts(0).X, py(0)))
                            path.CloseFigure()
                            g.FillPath(b, path)
                        End Using
                    End If
                    If pts.Length > 1 AndAlso d.BorderWidth > 0 Then
                        Using p As New Pen(lines(k), d.BorderWidth)
                            g.DrawCurve(p, pts, 0.4F)
                        End Using
                    End If
                    If d.PointRadius > 0 Then
                        For i = 0 To pts.Length - 1
                            Dim r = d.PointRadius
                            Using b As New SolidBrush(If(d.PointFillColors.Count > 0, d.PointFillColors(i Mod d.PointFillColors.Count), lines(k))),
                                  p As New Pen(If(d.PointBorderColors.Count > 0, d.PointBorderColors(i Mod d.PointBorderColors.Count), lines(k)), d.PointBorderWidth)
                                g.FillEllipse(b, pts(i).X - r, pts(i).Y - r, 2 * r, 2 * r)
                                If d.PointBorderWidth > 0 Then g.DrawEllipse(p, pts(i).X - r, pts(i).Y - r, 2 * r, 2 * r)
                            End Using
                        Next
                    End If
                Next
            End Using
        End Sub
    End Class
End Namespace
