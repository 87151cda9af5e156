' Stand-in for DevComponents.DotNetBar, a commercial WinForms control suite that can't be had
' here: small working controls with only the members that frmMain uses. A Bar is a tool strip
' that shows its items; the items are tool strip buttons.

Namespace DevComponents.DotNetBar

    Public Enum eDotNetBarStyle
        StyleManagerControlled
    End Enum

    Public Enum eButtonStyle
        ImageAndText
    End Enum

    Public Enum eItemAlignment
        Near
        Far
    End Enum

    Public Enum eBarType
        Toolbar
        StatusBar
    End Enum

    Public Enum ePredefinedColorScheme
        Silver2003
    End Enum

    Public Enum eBorderType
        Etched
    End Enum

    Public Enum eCornerType
        Square
    End Enum

    Public Enum eStyle
        VisualStudio2010Blue
    End Enum

    Public Class ColorScheme
        Public Property PredefinedColorScheme As ePredefinedColorScheme
    End Class

    Public Class ElementStyle
        Public Property [Class] As String
        Public Property CornerType As eCornerType
    End Class

    Public Class StyleManager
        Inherits Component
        Public Property ManagerStyle As eStyle

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    ' Tool bar or status bar: shows its items in a row, where its Dock puts it.
    Public Class Bar
        Inherits ToolStrip
        Implements ISupportInitialize

        ''' <summary>
        ''' These settings are only stored: this stub's Bar lays out and paints as a plain
        ''' ToolStrip, while the DotNetBar Bar docks, auto-hides, pads and colours itself by them.
        ''' </summary>
        Public Property AutoHideTabTextAlwaysVisible As Boolean
        Public Property AutoSyncBarCaption As Boolean
        Public Property CanAutoHide As Boolean
        Public Property CanCustomize As Boolean
        Public Property CanDockBottom As Boolean
        Public Property CanDockLeft As Boolean
        Public Property CanDockRight As Boolean
        Public Property CanDockTab As Boolean
        Public Property CanDockTop As Boolean
        Public Property CanReorderTabs As Boolean
        Public Property CanUndock As Boolean
        Public Property ItemSpacing As Integer
        Public Property PaddingBottom As Integer
        Public Property PaddingLeft As Integer
        Public Property PaddingRight As Integer
        Public Property PaddingTop As Integer
        Public Property RoundCorners As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property BarType As eBarType
        Public Property ColorScheme As New ColorScheme
        Public Property DockedBorderStyle As eBorderType

        Public Sub New()
            MyBase.New(New ToolStripItem() {})
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' An item of a Bar: shows its Text and Image in its ForeColor, and raises Click when clicked.
    Public Class BaseItem
        Inherits ToolStripButton

        Public Property BeginGroup As Boolean
        Public Property Stretch As Boolean
        Public Property TextAlignment As StringAlignment

        ' A stretched item takes the bar's whole width.
        Public Overrides Function GetPreferredSize(ByVal constrainingSize As Size) As Size
            Dim preferred As Size = MyBase.GetPreferredSize(constrainingSize)
            If Stretch AndAlso Owner IsNot Nothing Then preferred.Width = Owner.DisplayRectangle.Width - 4
            Return preferred
        End Function

        Public WriteOnly Property ItemAlignment As eItemAlignment
            Set(ByVal value As eItemAlignment)
                Alignment = If(value = eItemAlignment.Far, ToolStripItemAlignment.Right, ToolStripItemAlignment.Left)
            End Set
        End Property
    End Class

    Public Class ButtonItem
        Inherits BaseItem
        Public Property ButtonStyle As eButtonStyle
    End Class

    Public Class LabelItem
        Inherits BaseItem
    End Class

    ' An on/off switch: a click flips Value, which it shows, and raises ValueChanged.
    Public Class SwitchButtonItem
        Inherits BaseItem

        Private switchValue As Boolean
        Public Event ValueChanged As EventHandler
        Public Property ButtonHeight As Integer
        Public Property OffBackColor As Color

        Public Sub New()
            Text = "OFF"
        End Sub

        Public Property Value As Boolean
            Get
                Return switchValue
            End Get
            Set(ByVal value As Boolean)
                switchValue = value
                Text = If(value, "ON", "OFF")
                BackColor = If(value, Color.LightGreen, OffBackColor)
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Value = Not Value
            MyBase.OnClick(e)
        End Sub
    End Class

    Public Class LabelX
        Inherits Label

        Public Property BackgroundStyle As New ElementStyle
        Public Property WordWrap As Boolean

        ''' <summary>
        ''' Only Center is kept here (as top-centre); Far falls to top-left in this stub, while the
        ''' DotNetBar LabelX aligns Far text to the right.
        ''' </summary>
        Public WriteOnly Property TextAlignment As StringAlignment
            Set(ByVal value As StringAlignment)
                TextAlign = If(value = StringAlignment.Center, ContentAlignment.TopCenter, ContentAlignment.TopLeft)
            End Set
        End Property
    End Class

End Namespace
