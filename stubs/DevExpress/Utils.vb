' Stand-in for DevExpress (not served here): shared option classes. Appearance, image, tooltip
' and animation settings are kept but do little.

Namespace DevExpress.Utils

Public Enum DefaultBoolean
    [True]
    [False]
    [Default]
End Enum

Public Enum WordWrap
    [Default]
    Wrap
    NoWrap
End Enum

Public Enum ContextItemVisibility
    Auto
    Visible
    Hidden
End Enum

Public Enum ContextItemPanel
    Near
    Far
End Enum

Public Enum ContextItemPosition
    Near
    Far
End Enum

Public Enum ContextAnimationType
    [Default]
    AnimateFadeInOut
    AnimateAllContent
End Enum

Public Class AppearanceOptions
    Public Property UseFont As Boolean
    Public Property UseForeColor As Boolean
    Public Property UseBackColor As Boolean
    Public Property UseTextOptions As Boolean
End Class

Public Class TextOptions
    Public Property WordWrap As WordWrap
End Class

' Font and colours set here are passed on to the owning control, when there is one.
Public Class AppearanceObject
    Friend Owner As Control
    Private mFont As Font
    Private mFore As Color
    Private mBack As Color

    Public Property Options As New AppearanceOptions
    Public Property TextOptions As New TextOptions
    Public Property BackColor2 As Color
    Public Property FontStyleDelta As FontStyle

    Public Property Font As Font
        Get
            Return mFont
        End Get
        Set(value As Font)
            mFont = value
            If Owner IsNot Nothing AndAlso value IsNot Nothing Then Owner.Font = value
        End Set
    End Property

    Public Property ForeColor As Color
        Get
            Return mFore
        End Get
        Set(value As Color)
            mFore = value
            If Owner IsNot Nothing AndAlso Not value.IsEmpty Then Owner.ForeColor = value
        End Set
    End Property

    Public Property BackColor As Color
        Get
            Return mBack
        End Get
        Set(value As Color)
            mBack = value
            If Owner IsNot Nothing AndAlso Not value.IsEmpty Then Owner.BackColor = value
        End Set
    End Property
End Class

Public Class ToolTipItem
    Public Property Text As String = ""
    Public Property LeftIndent As Integer
End Class

Public Class ToolTipTitleItem
    Inherits ToolTipItem
End Class

Public Class SuperToolTip
    Public ReadOnly Property Items As New List(Of ToolTipItem)
End Class

Public Class ContextItemAlignmentOptions
    Public Property Panel As ContextItemPanel
    Public Property Position As ContextItemPosition
End Class

Public Class ContextItemImageOptions
    Public Property SvgImage As Svg.SvgImage
End Class

Public Class ContextItemImageOptionsCollection
    Public ReadOnly Property ItemNormal As New ContextItemImageOptions
    Public ReadOnly Property ItemHovered As New ContextItemImageOptions
End Class

Public Class ContextItem
    Public Property Caption As String = ""
    Public Property Name As String = ""
    Public Property Id As Guid = Guid.NewGuid()
    Public Property Visibility As ContextItemVisibility
    Public Property AlignmentOptions As New ContextItemAlignmentOptions
    Public Property AppearanceNormal As New AppearanceObject
    Public Property AppearanceHover As New AppearanceObject
    Public Property ImageOptionsCollection As New ContextItemImageOptionsCollection
    Public Property AllowGlyphSkinning As DefaultBoolean = DefaultBoolean.Default
    Public Property AnimationType As ContextAnimationType
End Class

Public Class SimpleContextButton
    Inherits ContextItem
End Class

Public Class ContextItemCollection
    Inherits List(Of ContextItem)
End Class

Public Class ContextItemCollectionOptions
    Public Property AllowGlyphSkinning As Boolean
    Public Property AnimationType As ContextAnimationType
    Public Property NormalStateOpacity As Single = 1
End Class

Public Class ContextItemClickEventArgs
    Inherits EventArgs

    Public Sub New(item As ContextItem, dataItem As Object, screenBounds As Rectangle)
        Me.Item = item
        Me.DataItem = dataItem
        Me.ScreenBounds = screenBounds
    End Sub

    Public ReadOnly Property Item As ContextItem
    Public Property DataItem As Object
    Public ReadOnly Property ScreenBounds As Rectangle
End Class

Public Delegate Sub ContextItemClickEventHandler(sender As Object, e As ContextItemClickEventArgs)

End Namespace

Namespace DevExpress.Utils.Svg

''' <summary>
''' Holds no image data, so any SVG glyph assigned to it draws nothing here, unlike DevExpress's
''' SvgImage, which carries the parsed picture.
''' </summary>
Public Class SvgImage
End Class

End Namespace

Namespace DevExpress.XtraSplashScreen

Public Class SplashScreenManager
    Inherits System.ComponentModel.Component

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Empty body: the parent form, splash form type and fade flags are all ignored, so no splash
    ''' form is ever created or shown. DevExpress's SplashScreenManager built this way manages and
    ''' displays a splash form of that type.
    ''' </summary>
    Public Sub New(parentForm As Form, splashFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean)
    End Sub

    Public Property ClosingDelay As Integer
End Class

End Namespace
