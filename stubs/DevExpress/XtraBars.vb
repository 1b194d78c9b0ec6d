' Stand-in for DevExpress (not served here): a BarManager showing each Bar's links as a ToolStrip
' (a StatusStrip for its StatusBar) in the BarDockControl of the bar's side; the Fluent form parts.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

' Values match System.Windows.Forms.DockStyle.
Public Enum BarDockStyle
    None = 0
    Top = 1
    Bottom = 2
    Left = 3
    Right = 4
    ''' <summary>
    ''' A Standalone bar matches no dock control's Dock, since DockStyle has no value 6, so
    ''' ForceInitialize never shows it. DevExpress instead hosts such a bar in a
    ''' StandaloneBarDockControl.
    ''' </summary>
    Standalone = 6
End Enum

Public Enum BarCanDockStyle
    All
    Top
End Enum

Public Enum BarItemVisibility
    Always
    Never
    OnlyInCustomizing
    OnlyInRuntime
End Enum

Public Enum BarItemPaintStyle
    Standard
    CaptionInMenu
    CaptionGlyph
End Enum

Public Enum BarItemLinkAlignment
    [Default]
    Right
End Enum

Public Enum BarStaticItemSize
    None
    Content
    Spring
End Enum

Public Class ItemClickEventArgs
    Inherits EventArgs

    Public Sub New(item As BarItem, link As BarItemLink)
        Me.Item = item
        Me.Link = link
    End Sub

    Public ReadOnly Property Item As BarItem
    Public ReadOnly Property Link As BarItemLink
End Class

Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

Public Class BarItemImageOptions
    Public Property Image As Image
    Public Property LargeImage As Image
    Public Property SvgImage As Svg.SvgImage
End Class

Public Class BarItemAppearances
    Public ReadOnly Property Normal As New AppearanceObject
End Class

' An item's place on a bar, with the strip items that show it there.
Public Class BarItemLink
    Public Property Item As BarItem
    Public Property BeginGroup As Boolean
    Public ReadOnly Property StripItems As New List(Of ToolStripItem)
End Class

Public Class LinkPersistInfo
    Inherits BarItemLink

    Public Sub New(item As BarItem, Optional beginGroup As Boolean = False)
        Me.Item = item
        Me.BeginGroup = beginGroup
    End Sub
End Class

' A change of Caption, Enabled or Visibility updates the strip items of its links at once.
Public Class BarItem
    Private mCaption As String = ""
    Private mEnabled As Boolean = True
    Private mVisibility As BarItemVisibility

    Public Event ItemClick As ItemClickEventHandler

    Public Property Manager As BarManager
    Public Property Id As Integer
    Public Property Name As String = ""
    Public Property Tag As Object
    Public Property ImageOptions As New BarItemImageOptions
    Public Property SuperTip As SuperToolTip
    Public Property PaintStyle As BarItemPaintStyle
    Public Property Alignment As BarItemLinkAlignment
    Public ReadOnly Property ItemAppearance As New BarItemAppearances
    Public ReadOnly Property ItemInMenuAppearance As New BarItemAppearances
    Public ReadOnly Property Links As New List(Of BarItemLink)

    Public Property Caption As String
        Get
            Return mCaption
        End Get
        Set(value As String)
            mCaption = value
            Refresh()
        End Set
    End Property

    Public Property Enabled As Boolean
        Get
            Return mEnabled
        End Get
        Set(value As Boolean)
            mEnabled = value
            Refresh()
        End Set
    End Property

    Public Property Visibility As BarItemVisibility
        Get
            Return mVisibility
        End Get
        Set(value As BarItemVisibility)
            mVisibility = value
            Refresh()
        End Set
    End Property

    ' Raises ItemClick (sender: the BarManager, else the item), if Enabled.
    Public Sub PerformClick()
        DoClick(Links.FirstOrDefault())
    End Sub

    Friend Overridable Sub DoClick(link As BarItemLink)
        If Not Enabled Then Return
        Dim e As New ItemClickEventArgs(Me, link)
        RaiseEvent ItemClick(If(Manager, CObj(Me)), e)
        Manager?.OnItemClick(e)
    End Sub

    Protected Sub Refresh()
        For Each si In Links.SelectMany(Function(l) l.StripItems)
            Dim strip = si.Owner
            If strip IsNot Nothing AndAlso strip.IsHandleCreated AndAlso strip.InvokeRequired Then
                strip.BeginInvoke(New MethodInvoker(AddressOf Refresh))
                Return
            End If
            UpdateStripItem(si)
        Next
    End Sub

    Friend Overridable Function CreateStripItems() As ToolStripItem()
        Return {New ToolStripButton()}
    End Function

    Friend Overridable Sub UpdateStripItem(si As ToolStripItem)
        si.Text = Caption
        si.Enabled = Enabled
        si.Visible = Visibility = BarItemVisibility.Always OrElse Visibility = BarItemVisibility.OnlyInRuntime
        If Alignment = BarItemLinkAlignment.Right Then si.Alignment = ToolStripItemAlignment.Right
        Dim a = ItemAppearance.Normal
        If a.Font IsNot Nothing Then si.Font = a.Font
        If Not a.ForeColor.IsEmpty Then si.ForeColor = a.ForeColor
        If Not a.BackColor.IsEmpty Then si.BackColor = a.BackColor
        If ImageOptions.Image IsNot Nothing Then si.Image = ImageOptions.Image
    End Sub
End Class

Public Class BarButtonItem
    Inherits BarItem
End Class

Public Class BarLargeButtonItem
    Inherits BarButtonItem

    Public Property LargeGlyphHot As Image

    Friend Overrides Sub UpdateStripItem(si As ToolStripItem)
        MyBase.UpdateStripItem(si)
        si.TextImageRelation = TextImageRelation.ImageAboveText
        si.ImageScaling = ToolStripItemImageScaling.None
        If ImageOptions.LargeImage IsNot Nothing Then si.Image = ImageOptions.LargeImage
    End Sub
End Class

Public Class BarStaticItem
    Inherits BarItem

    Public Property AutoSize As BarStaticItemSize = BarStaticItemSize.Content

    Friend Overrides Function CreateStripItems() As ToolStripItem()
        Return {New ToolStripStatusLabel With {.Spring = AutoSize = BarStaticItemSize.Spring, .TextAlign = ContentAlignment.MiddleLeft}}
    End Function
End Class

' Each click flips Checked (raising CheckedChanged), then raises ItemClick.
Public Class BarCheckItem
    Inherits BarItem

    Private mChecked As Boolean

    Public Event CheckedChanged As ItemClickEventHandler

    Public Property Checked As Boolean
        Get
            Return mChecked
        End Get
        Set(value As Boolean)
            If value = mChecked Then Return
            mChecked = value
            Refresh()
            RaiseEvent CheckedChanged(If(Manager, CObj(Me)), New ItemClickEventArgs(Me, Links.FirstOrDefault()))
        End Set
    End Property

    Friend Overrides Sub DoClick(link As BarItemLink)
        If Enabled Then Checked = Not Checked
        MyBase.DoClick(link)
    End Sub

    Friend Overrides Sub UpdateStripItem(si As ToolStripItem)
        MyBase.UpdateStripItem(si)
        DirectCast(si, ToolStripButton).Checked = Checked
    End Sub
End Class

Public Class BarToggleSwitchItem
    Inherits BarCheckItem
End Class

' With a RepositoryItemProgressBar as Edit: its Caption beside a progress bar showing EditValue
' (a number or numeric text) clamped to 0..100.
Public Class BarEditItem
    Inherits BarItem

    Private mValue As Object

    Public Property Edit As RepositoryItem
    Public Property EditWidth As Integer = 100

    Public Property EditValue As Object
        Get
            Return mValue
        End Get
        Set(value As Object)
            mValue = value
            Refresh()
        End Set
    End Property

    Friend Overrides Function CreateStripItems() As ToolStripItem()
        ' For any other repository item only a label with the Caption is made, so no editor
        ' appears and EditValue is never shown. DevExpress shows that item's editor beside the
        ' caption.
        If Not TypeOf Edit Is RepositoryItemProgressBar Then Return {New ToolStripStatusLabel}
        Return {New ToolStripStatusLabel, New ToolStripProgressBar With {.AutoSize = False, .Width = EditWidth}}
    End Function

    Friend Overrides Sub UpdateStripItem(si As ToolStripItem)
        Dim bar = TryCast(si, ToolStripProgressBar)
        If bar Is Nothing Then
            MyBase.UpdateStripItem(si)
        Else
            bar.Value = CInt(Math.Max(0, Math.Min(100, Val(Convert.ToString(mValue, CultureInfo.InvariantCulture)))))
        End If
    End Sub
End Class

Public Class BarLinkContainerItem
    Inherits BarItem
End Class

Public Class SkinDropDownButtonItem
    Inherits BarButtonItem
End Class

Public Class SkinPaletteDropDownButtonItem
    Inherits BarButtonItem
End Class

Public Class BarItems
    Inherits List(Of BarItem)
End Class

Public Class Bars
    Inherits List(Of Bar)
End Class

Public Class BarOptions
    Public Property AllowQuickCustomization As Boolean = True
    Public Property DisableClose As Boolean
    Public Property DisableCustomization As Boolean
    Public Property DrawDragBorder As Boolean = True
    ''' <summary>
    ''' UseWholeRow and the other options here are stored but never read, so a bar does not stretch
    ''' over its row as a DevExpress bar with UseWholeRow does.
    ''' </summary>
    Public Property UseWholeRow As Boolean
End Class

Public Class Bar
    Public Property BarName As String = ""
    Public Property Text As String = ""
    Public Property CanDockStyle As BarCanDockStyle
    ''' <summary>
    ''' DockRow and DockCol are never read: bars on the same side are stacked by their order in
    ''' Bars, whereas DevExpress places them by these values.
    ''' </summary>
    Public Property DockCol As Integer
    Public Property DockRow As Integer
    Public Property DockStyle As BarDockStyle = BarDockStyle.Top
    Public ReadOnly Property OptionsBar As New BarOptions
    Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
End Class

Public Class BarDockControl
    Inherits Panel

    Public Property Manager As BarManager

    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        MyBase.OnHandleCreated(e)
        If Manager IsNot Nothing AndAlso Not Manager.Built Then Manager.ForceInitialize()
    End Sub
End Class

' Shows the bars on EndInit (or ForceInitialize, or when a dock control's handle is created).
Public Class BarManager
    Inherits Component
    Implements ISupportInitialize

    Friend Built As Boolean

    Public Event ItemClick As ItemClickEventHandler

    Public Sub New(Optional container As IContainer = Nothing)
        container?.Add(Me)
    End Sub

    Public ReadOnly Property Items As New BarItems
    Public ReadOnly Property Bars As New Bars
    Public ReadOnly Property DockControls As New List(Of BarDockControl)
    Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
    Public Property Form As Control
    Public Property StatusBar As Bar
    Public Property MaxItemId As Integer
    Public Property AllowQuickCustomization As Boolean = True
    Public Property AllowShowToolbarsPopup As Boolean = True
    Public Property UseAltKeyForMenu As Boolean = True
    Public Property UseF10KeyForMenu As Boolean = True

    Friend Sub OnItemClick(e As ItemClickEventArgs)
        RaiseEvent ItemClick(Me, e)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        ForceInitialize()
    End Sub

    Public Sub ForceInitialize()
        Built = True
        For Each link In Bars.SelectMany(Function(b) b.LinksPersistInfo)
            link.Item.Links.Remove(link)
            link.StripItems.Clear()
        Next
        For Each dc In DockControls
            If dc.Manager Is Nothing Then dc.Manager = Me
            For Each old In dc.Controls.OfType(Of ToolStrip)().ToList()
                old.Dispose()
            Next
            Dim docked = Bars.Where(Function(b) CInt(b.DockStyle) = CInt(dc.Dock)).ToList()
            For Each b In docked
                Dim strip = If(b Is StatusBar, New StatusStrip With {.SizingGrip = False}, New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden})
                strip.Dock = If(docked.Count = 1, DockStyle.Fill, DockStyle.Top)
                For Each link In b.LinksPersistInfo
                    Dim it = link.Item
                    If it.Manager Is Nothing Then it.Manager = Me
                    If link.BeginGroup AndAlso strip.Items.Count > 0 Then strip.Items.Add(New ToolStripSeparator())
                    For Each si In it.CreateStripItems()
                        si.Name = it.Name
                        si.Tag = it
                        AddHandler si.Click, Sub() it.DoClick(link)
                        it.UpdateStripItem(si)
                        link.StripItems.Add(si)
                        strip.Items.Add(si)
                    Next
                    it.Links.Add(link)
                Next
                dc.Controls.Add(strip)
                If dc.Height = 0 AndAlso dc.Dock <> DockStyle.Left AndAlso dc.Dock <> DockStyle.Right Then dc.Height = strip.PreferredSize.Height
            Next
        Next
    End Sub
End Class

End Namespace

Namespace DevExpress.XtraBars.FluentDesignSystem

Public Class FluentDesignForm
    Inherits XtraEditors.XtraForm

    Public Property ControlContainer As FluentDesignFormContainer
    Public Property FluentDesignFormControl As FluentDesignFormControl
End Class

Public Class FluentDesignFormContainer
    Inherits Panel
End Class

' The title bar area: an empty band docked at the top of the form.
Public Class FluentDesignFormControl
    Inherits Control
    Implements ISupportInitialize

    Public Sub New()
        Dock = DockStyle.Top
    End Sub

    Public Property FluentDesignForm As Form
    Public ReadOnly Property Items As New BarItems
    ''' <summary>
    ''' Items and TitleItemLinks are never read, so nothing added to them is drawn. DevExpress shows
    ''' the title item links in the title bar.
    ''' </summary>
    Public ReadOnly Property TitleItemLinks As New BarItems

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

End Namespace
