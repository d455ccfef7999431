' Stand-in for the VistaMenuControl library, which no registry serves: a vertical menu whose items
' show an image, a caption and a description, and raise VistaMenuItemClick when clicked.
Imports System.Drawing.Drawing2D

Namespace VistaMenuControl

    Public Class VistaMenuControl
        Inherits Control

        Public Enum VistaMenuOrientation
            Vertical
            VerticalStacked
            Horizontal
        End Enum

        Public Class VistaMenuItem
            Public Property Text() As String
            Public Property Description() As String
            Public Property Image() As Image
            Public Property CaptionColor() As Color = Color.Black
            Public Property ContentColor() As Color = Color.DimGray
        End Class

        Public Class VistaMenuItems
            Inherits List(Of VistaMenuItem)

            Private ReadOnly _owner As VistaMenuControl

            Friend Sub New(ByVal owner As VistaMenuControl)
                _owner = owner
            End Sub

            Public Overloads Function Add(ByVal caption As String, ByVal description As String, ByVal image As Image) As VistaMenuItem
                Dim item As New VistaMenuItem With {.Text = caption, .Description = description, .Image = image}
                MyBase.Add(item)
                _owner.Invalidate()
                Return item
            End Function
        End Class

        Public Class VistaMenuItemClickArgs
            Inherits EventArgs

            Public Sub New(ByVal item As VistaMenuItem)
                Me.Item = item
            End Sub

            Public ReadOnly Property Item() As VistaMenuItem
        End Class

        Public Event VistaMenuItemClick(ByVal e As VistaMenuItemClickArgs)

        Private _selectedItem As Integer = -1

        Public Sub New()
            Items = New VistaMenuItems(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Items() As VistaMenuItems
        Public Property ItemHeight() As Integer = 48
        Public Property ItemWidth() As Integer = 150
        Public Property CheckOnClick() As Boolean
        Public Property MenuOrientation() As VistaMenuOrientation
        Public Property MenuStartColor() As Color = Color.White
        Public Property MenuEndColor() As Color = Color.Silver
        Public Property MenuInnerBorderColor() As Color = Color.White
        Public Property MenuOuterBorderColor() As Color = Color.Gray
        Public Property RenderSeparators() As Boolean
        Public Property FlatSeparators() As Boolean
        Public Property FlatSeparatorsColor() As Color = Color.Gray
        Public Property BackImageAlign() As ContentAlignment
        Public Property BackMenuImage() As Image
        Public Property SideBar() As Boolean
        Public Property SideBarBitmap() As Image
        Public Property SideBarCaption() As String
        Public Property SideBarFont() As Font
        Public Property SideBarFontColor() As Color
        Public Property SideBarStartGradient() As Color
        Public Property SideBarEndGradient() As Color

        ''' <summary>
        ''' The index of the checked item, or -1. Only CheckOnClick makes a click check its item.
        ''' </summary>
        Public Property SelectedItem() As Integer
            Get
                Return _selectedItem
            End Get
            Set(ByVal value As Integer)
                _selectedItem = value
                Invalidate()
            End Set
        End Property

        Private Function ItemBounds(ByVal index As Integer) As Rectangle
            Return New Rectangle(0, index * ItemHeight, ClientSize.Width - 1, ItemHeight)
        End Function

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim index As Integer = e.Y \ ItemHeight
            If e.Button <> MouseButtons.Left OrElse index >= Items.Count Then Return
            If CheckOnClick Then SelectedItem = index
            RaiseEvent VistaMenuItemClick(New VistaMenuItemClickArgs(Items(index)))
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            For i As Integer = 0 To Items.Count - 1
                Dim item As VistaMenuItem = Items(i)
                Dim bounds As Rectangle = ItemBounds(i)
                If i = _selectedItem Then
                    Using brush As New LinearGradientBrush(bounds, MenuStartColor, MenuEndColor, LinearGradientMode.Vertical)
                        g.FillRectangle(brush, bounds)
                    End Using
                    Using outer As New Pen(MenuOuterBorderColor), inner As New Pen(MenuInnerBorderColor)
                        g.DrawRectangle(outer, bounds)
                        g.DrawRectangle(inner, Rectangle.Inflate(bounds, -1, -1))
                    End Using
                ElseIf RenderSeparators AndAlso i > 0 Then
                    Using pen As New Pen(If(FlatSeparators, FlatSeparatorsColor, MenuOuterBorderColor))
                        g.DrawLine(pen, bounds.Left + 4, bounds.Top, bounds.Right - 4, bounds.Top)
                    End Using
                End If
                Dim textLeft As Integer = bounds.Left + 6
                If item.Image IsNot Nothing Then
                    g.DrawImage(item.Image, bounds.Left + 6, bounds.Top + (bounds.Height - item.Image.Height) \ 2)
                    textLeft += item.Image.Width + 6
                End If
                Using captionFont As New Font(Font, FontStyle.Bold), captionBrush As New SolidBrush(item.CaptionColor), contentBrush As New SolidBrush(item.ContentColor)
                    g.DrawString(item.Text, captionFont, captionBrush, textLeft, bounds.Top + 6)
                    g.DrawString(item.Description, Font, contentBrush, New RectangleF(textLeft, bounds.Top + 24, bounds.Right - textLeft, bounds.Height - 24))
                End Using
            Next
        End Sub
    End Class

End Namespace
