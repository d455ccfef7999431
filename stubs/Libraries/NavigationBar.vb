' Stand-in for the Guifreaks NavigationBar control library, which no registry serves: a bar that
' holds bands, shows the active band's client area and a button for each band.
Imports System.ComponentModel

Namespace Guifreaks.NavigationBar

    Public Enum NaviLayoutStyle
        Office2003Blue
        Office2003Silver
        Office2007Blue
        Office2007Silver
        Office2007Black
    End Enum

    Public Class NaviBand
        Inherits Control

        Private ReadOnly _clientArea As New Panel

        Public Sub New()
            _clientArea.Dock = DockStyle.Fill
            Controls.Add(_clientArea)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property ClientArea() As Panel
            Get
                Return _clientArea
            End Get
        End Property

        Public Property LayoutStyle() As NaviLayoutStyle
    End Class

    Public Class NaviBar
        Inherits Control
        Implements ISupportInitialize

        Private Const HeaderHeight As Integer = 26
        Private Const ButtonHeight As Integer = 30
        Private ReadOnly _header As New Label
        Private ReadOnly _buttons As New Dictionary(Of NaviBand, Button)
        Private _activeBand As NaviBand

        Public Sub New()
            _header.Font = New Font(Font, FontStyle.Bold)
            _header.TextAlign = ContentAlignment.MiddleLeft
            Controls.Add(_header)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Property LayoutStyle() As NaviLayoutStyle
        Public Property VisibleLargeButtons() As Integer

        ''' <summary>
        ''' The band whose client area the bar shows; the others are hidden.
        ''' </summary>
        Public Property ActiveBand() As NaviBand
            Get
                Return _activeBand
            End Get
            Set(ByVal value As NaviBand)
                _activeBand = value
                For Each band As NaviBand In _buttons.Keys
                    band.Visible = band Is value
                Next
                PerformLayout()
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim band As NaviBand = TryCast(e.Control, NaviBand)
            If band Is Nothing Then Return
            Dim button As New Button
            button.Text = band.Text
            button.FlatStyle = FlatStyle.Flat
            button.TextAlign = ContentAlignment.MiddleLeft
            AddHandler button.Click, Sub() ActiveBand = band
            AddHandler band.TextChanged, Sub()
                                             button.Text = band.Text
                                             If band Is _activeBand Then _header.Text = band.Text
                                         End Sub
            _buttons.Add(band, button)
            Controls.Add(button)
            band.Visible = band Is _activeBand
            PerformLayout()
        End Sub

        ''' <summary>
        ''' The header shows the active band's name, the band buttons stack below it and the active
        ''' band fills the space under them.
        ''' </summary>
        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            Dim width As Integer = ClientSize.Width
            _header.SetBounds(0, 0, width, HeaderHeight)
            Dim top As Integer = HeaderHeight
            For Each button As Button In _buttons.Values
                button.SetBounds(0, top, width, ButtonHeight)
                top += ButtonHeight
            Next
            If _activeBand IsNot Nothing Then
                _header.Text = _activeBand.Text
                _activeBand.SetBounds(0, top, width, Math.Max(0, ClientSize.Height - top))
            End If
        End Sub

        ''' <summary>
        ''' The form resumes the bar's layout without performing it, so the bar lays out when shown.
        ''' </summary>
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            PerformLayout()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(True)
        End Sub
    End Class

End Namespace
