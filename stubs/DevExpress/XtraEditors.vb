' Stand-in for DevExpress (not served here): forms, editors, the image list box, the search box and
' the message and input boxes, built on plain WinForms controls.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

Public Enum FormBorderEffect
    [Default]
    None
    Shadow
    Glow
End Enum

Public Enum LabelAutoSizeMode
    [Default]
    None
    Horizontal
    Vertical
End Enum

Public Enum HighlightStyle
    [Default]
    Format
End Enum

Public Class FormIconOptions
    Public Property Icon As Icon
    Public Property ShowIcon As Boolean = True
End Class

Public Class XtraForm
    Inherits Form

    Public ReadOnly Property IconOptions As New FormIconOptions
    ''' <summary>
    ''' Nothing in this stub reads FormBorderEffect, so Shadow and Glow change nothing on screen,
    ''' unlike DevExpress, where they draw a shadow or a glow around the form.
    ''' </summary>
    Public Property FormBorderEffect As FormBorderEffect

    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        If IconOptions.Icon IsNot Nothing Then Icon = IconOptions.Icon
        ShowIcon = IconOptions.ShowIcon
        MyBase.OnHandleCreated(e)
    End Sub
End Class

Public Class PanelControl
    Inherits Panel
    Implements ISupportInitialize

    Public Sub New()
        BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

' Shows its Text in a caption band above its children.
Public Class GroupControl
    Inherits PanelControl

    Public Sub New()
        Padding = New Padding(2, 28, 2, 2)
        ResizeRedraw = True
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.FillRectangle(SystemBrushes.ControlLight, 0, 0, ClientSize.Width, 26)
        TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(6, 0, ClientSize.Width, 26), ForeColor, TextFormatFlags.VerticalCenter)
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub
End Class

Public Class LabelControl
    Inherits Label

    Private mMode As LabelAutoSizeMode

    Public Sub New()
        Appearance = New AppearanceObject With {.Owner = Me}
        AutoSize = True
    End Sub

    Public ReadOnly Property Appearance As AppearanceObject

    ' Default and Horizontal fit the label to its text; None and Vertical keep its width and wrap.
    Public Property AutoSizeMode As LabelAutoSizeMode
        Get
            Return mMode
        End Get
        Set(value As LabelAutoSizeMode)
            mMode = value
            ' Vertical turns AutoSize off here, so the label's height stays fixed as well and text
            ' past the bottom is cut off, unlike DevExpress, where Vertical grows the label's
            ' height to fit its wrapped text.
            AutoSize = value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal
        End Set
    End Property
End Class

Public Class SimpleButton
    Inherits Button

    Public Sub New()
        Appearance = New AppearanceObject With {.Owner = Me}
    End Sub

    Public ReadOnly Property Appearance As AppearanceObject
End Class

' Range from Properties.MinValue/MaxValue (both 0: no range), applied by Properties.EndInit and by
' each set of Value or EditValue, which are clamped into it.
Public Class SpinEdit
    Inherits NumericUpDown

    Public Sub New()
        Properties = New Repository.RepositoryItemSpinEdit With {.Owner = Me}
        Properties.Appearance.Owner = Me
        ApplyProperties()
    End Sub

    Public ReadOnly Property Properties As Repository.RepositoryItemSpinEdit

    Friend Sub ApplyProperties()
        Dim mn = Properties.MinValue, mx = Properties.MaxValue
        ' When both bounds are 0, this stub still sets a range of minus to plus one billion, and
        ' Value clamps into it. DevExpress SpinEdit instead applies no limit at all when MinValue
        ' and MaxValue are both 0.
        If mn = 0 AndAlso mx = 0 Then
            mn = -1000000000D
            mx = 1000000000D
        End If
        Minimum = mn
        Maximum = Math.Max(mn, mx)
        DecimalPlaces = If(Properties.IsFloatValue, 2, 0)
    End Sub

    Public Shadows Property Value As Decimal
        Get
            Return MyBase.Value
        End Get
        Set(value As Decimal)
            ApplyProperties()
            If Not Properties.IsFloatValue Then value = Decimal.Round(value)
            MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, value))
        End Set
    End Property

    Public Property EditValue As Object
        Get
            Return Value
        End Get
        Set(value As Object)
            Me.Value = If(value Is Nothing, Minimum, Convert.ToDecimal(value))
        End Set
    End Property
End Class

' Lists the Items that pass the search filter, each drawn as image (ImageList by ImageIndex, none
' when out of range), text, and the context buttons at its right end; a click on one raises
' ContextButtonClick with e.DataItem the ImageListBoxItem.
Public Class ImageListBoxControl
    Inherits ListBox
    Implements ISupportInitialize

    Private filter As String = ""

    Public Event ContextButtonClick As ContextItemClickEventHandler

    Public Sub New()
        Items = New ImageListBoxItemCollection(Me)
        Appearance = New AppearanceObject With {.Owner = Me}
        DrawMode = DrawMode.OwnerDrawFixed
        IntegralHeight = False
        ItemHeight = 24
    End Sub

    Public Shadows ReadOnly Property Items As ImageListBoxItemCollection
    Public ReadOnly Property Appearance As AppearanceObject
    Public ReadOnly Property ContextButtons As New ContextItemCollection
    Public ReadOnly Property ContextButtonOptions As New ContextItemCollectionOptions
    Public Property ImageList As ImageList
    Public Property HighlightedItemStyle As HighlightStyle
    ''' <summary>
    ''' HotTrackItems, IncrementalSearch and HighlightedItemStyle are only stored; no code here
    ''' reads them. So the stub neither highlights the item under the mouse nor selects an item as
    ''' the user types, as DevExpress does when they are set.
    ''' </summary>
    Public Property HotTrackItems As Boolean
    Public Property IncrementalSearch As Boolean

    Public ReadOnly Property ItemCount As Integer
        Get
            Return MyBase.Items.Count
        End Get
    End Property

    Public Overloads Function GetItemText(index As Integer) As String
        Return MyBase.Items(index).ToString()
    End Function

    ' Shows only the items whose text contains text, ignoring case; "" shows all.
    Public Sub ApplyFindFilter(text As String)
        filter = If(text, "").Trim()
        Refill()
    End Sub

    Friend Sub Refill()
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(AddressOf Refill))
            Return
        End If
        Dim selected = SelectedItem, top = TopIndex
        BeginUpdate()
        MyBase.Items.Clear()
        For Each it In Items
            If it.ToString().IndexOf(filter, StringComparison.OrdinalIgnoreCase) >= 0 Then MyBase.Items.Add(it)
        Next
        If selected IsNot Nothing AndAlso MyBase.Items.Contains(selected) Then SelectedItem = selected
        If top < MyBase.Items.Count Then TopIndex = top
        EndUpdate()
        Invalidate()
    End Sub

    ' Client bounds of a context button on the shownIndex-th shown item.
    Public Function GetContextButtonBounds(shownIndex As Integer, Optional buttonIndex As Integer = 0) As Rectangle
        Return ButtonRect(GetItemRectangle(shownIndex), buttonIndex)
    End Function

    Private Function ButtonRect(row As Rectangle, buttonIndex As Integer) As Rectangle
        Dim right = row.Right - 6, h = Math.Min(row.Height - 6, Font.Height + 10)
        For b = 0 To ContextButtons.Count - 1
            If ContextButtons(b).Visibility = ContextItemVisibility.Hidden Then Continue For
            Dim w = TextRenderer.MeasureText(ContextButtons(b).Caption, Font).Width + 16
            If b = buttonIndex Then Return New Rectangle(right - w, row.Y + (row.Height - h) \ 2, w, h)
            right -= w + 4
        Next
        Return Rectangle.Empty
    End Function

    ' A left click at a client point; returns whether it hit a context button.
    Public Function ClickAt(pt As Point) As Boolean
        Dim i = IndexFromPoint(pt)
        If i < 0 OrElse i >= MyBase.Items.Count Then Return False
        For b = 0 To ContextButtons.Count - 1
            Dim r = GetContextButtonBounds(i, b)
            If r.Contains(pt) Then
                RaiseClick(b, MyBase.Items(i), r)
                Return True
            End If
        Next
        Return False
    End Function

    ' Raises ContextButtonClick for Items(itemIndex), an index into the full collection.
    Public Sub PerformContextButtonClick(itemIndex As Integer, Optional buttonIndex As Integer = 0)
        Dim shown = MyBase.Items.IndexOf(Items(itemIndex))
        RaiseClick(buttonIndex, Items(itemIndex), If(shown >= 0 AndAlso IsHandleCreated, GetContextButtonBounds(shown, buttonIndex), Rectangle.Empty))
    End Sub

    Private Sub RaiseClick(buttonIndex As Integer, dataItem As Object, r As Rectangle)
        If Not r.IsEmpty Then r = RectangleToScreen(r)
        RaiseEvent ContextButtonClick(Me, New ContextItemClickEventArgs(ContextButtons(buttonIndex), dataItem, r))
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If e.Button = MouseButtons.Left Then ClickAt(e.Location)
    End Sub

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        If e.Index < 0 OrElse e.Index >= MyBase.Items.Count Then Return
        Dim it = MyBase.Items(e.Index), row = e.Bounds, x = row.X + 4, textRight = row.Right
        Dim idx = DirectCast(it, ImageListBoxItem).ImageOptions.ImageIndex
        e.DrawBackground()
        If ImageList IsNot Nothing Then
            If idx >= 0 AndAlso idx < ImageList.Images.Count Then ImageList.Draw(e.Graphics, x, row.Y + (row.Height - ImageList.ImageSize.Height) \ 2, idx)
            x += ImageList.ImageSize.Width + 6
        End If
        For b = 0 To ContextButtons.Count - 1
            Dim r = ButtonRect(row, b)
            If r.IsEmpty Then Continue For
            ControlPaint.DrawButton(e.Graphics, r, ButtonState.Normal)
            TextRenderer.DrawText(e.Graphics, ContextButtons(b).Caption, Font, r, SystemColors.ControlText)
            textRight = Math.Min(textRight, r.X)
        Next
        TextRenderer.DrawText(e.Graphics, it.ToString(), Font, New Rectangle(x, row.Y, Math.Max(0, textRight - x - 4), row.Height), e.ForeColor,
            TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        e.DrawFocusRectangle()
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

' A TextBox with a clear Button named "clear" at its right end; its text filters the client list.
Public Class SearchControl
    Inherits Panel

    Private ReadOnly box As New TextBox With {.Name = "edit", .Dock = DockStyle.Fill}
    Private ReadOnly clear As New Button With {.Name = "clear", .Text = "×", .Dock = DockStyle.Right, .Width = 30, .TabStop = False}

    Public Sub New()
        Properties.Appearance.Owner = box
        Controls.Add(box)
        Controls.Add(clear)
        AddHandler box.TextChanged, Sub() OnTextChanged(EventArgs.Empty)
        AddHandler clear.Click, Sub() box.Text = ""
    End Sub

    Public ReadOnly Property Properties As New Repository.RepositoryItemSearchControl
    Public Property MenuManager As Object
    Public Property Client As Control

    Public Overrides Property Text As String
        Get
            Return box.Text
        End Get
        Set(value As String)
            box.Text = value
        End Set
    End Property

    Public Property EditValue As Object
        Get
            Return box.Text
        End Get
        Set(value As Object)
            box.Text = If(value Is Nothing, "", value.ToString())
        End Set
    End Property

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        ' Only an ImageListBoxControl client is filtered here; any other control set as Client is
        ' left as it is. DevExpress SearchControl also filters other client controls, such as
        ' grids and tree lists.
        TryCast(If(Properties.Client, Client), ImageListBoxControl)?.ApplyFindFilter(box.Text)
    End Sub
End Class

' A modal XtraForm "XtraMessageBoxForm": Label "message", one Button per answer named and
' captioned "OK", "Cancel", "Yes", "No", "Abort", "Retry" or "Ignore".
Public NotInheritable Class XtraMessageBox

    Public Shared Function Show(text As String, Optional caption As String = "", Optional buttons As MessageBoxButtons = MessageBoxButtons.OK) As DialogResult
        ' "YesNoCancel" -> Yes, No, Cancel; "OKCancel" -> OK, Cancel.
        Dim answers = Regex.Split(buttons.ToString(), "(?<=[a-zK])(?=[A-Z])")
        Using f = MakeDialog("XtraMessageBoxForm", caption, text, answers, Nothing)
            Return f.ShowDialog()
        End Using
    End Function

    Friend Shared Function MakeDialog(name As String, caption As String, text As String, answers As String(), input As TextBox) As XtraForm
        Dim f As New XtraForm With {.Name = name, .Text = caption, .FormBorderStyle = FormBorderStyle.FixedDialog, .MinimizeBox = False,
            .MaximizeBox = False, .ShowInTaskbar = False, .StartPosition = FormStartPosition.CenterScreen}
        Dim sz = TextRenderer.MeasureText(text & " ", f.Font, New Size(420, 0), TextFormatFlags.WordBreak)
        Dim lbl As New Label With {.Name = "message", .Text = text, .Location = New Point(12, 12), .Size = sz + New Size(6, 4)}
        f.Controls.Add(lbl)
        Dim y = lbl.Bottom + 12, width = Math.Max(lbl.Right + 12, answers.Length * 86 + 18)
        If input IsNot Nothing Then
            input.SetBounds(12, y, 420, input.Height)
            f.Controls.Add(input)
            y = input.Bottom + 12
            width = Math.Max(width, 444)
        End If
        For i = 0 To answers.Length - 1
            Dim b As New Button With {.Name = answers(i), .Text = answers(i), .TabIndex = i + 1, .Size = New Size(80, 28),
                .Location = New Point(width - 12 - (answers.Length - i) * 86 + 6, y), .DialogResult = [Enum].Parse(GetType(DialogResult), answers(i))}
            f.Controls.Add(b)
            If i = 0 Then f.AcceptButton = b
            If answers.Length = 1 OrElse answers(i) = "No" OrElse answers(i) = "Cancel" Then f.CancelButton = b
        Next
        f.ClientSize = New Size(width, y + 40)
        Return f
    End Function
End Class

' A modal XtraForm "XtraInputBoxForm": Label "message", TextBox "input", Buttons "OK" and
' "Cancel". Returns the text on OK, "" otherwise.
Public NotInheritable Class XtraInputBox

    Public Shared Function Show(prompt As String, title As String, defaultResponse As String) As String
        Dim box As New TextBox With {.Name = "input", .Text = defaultResponse}
        Using f = XtraMessageBox.MakeDialog("XtraInputBoxForm", title, prompt, {"OK", "Cancel"}, box)
            Return If(f.ShowDialog() = DialogResult.OK, box.Text, "")
        End Using
    End Function
End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

Public Enum ButtonPredefines
    Glyph
    Combo
    Clear
    Search
End Enum

Public Enum ProgressViewStyle
    Broken
    Solid
End Enum

Public Class EditorButton
    Public Sub New(Optional kind As ButtonPredefines = ButtonPredefines.Glyph)
        Me.Kind = kind
    End Sub

    Public Property Kind As ButtonPredefines
End Class

Public Class EditorButtonCollection
    Inherits List(Of EditorButton)
End Class

Public Class ImageListBoxItemImageOptions
    Public Property ImageIndex As Integer = -1
End Class

Public Class ImageListBoxItem
    Friend Owner As ImageListBoxControl
    Private mValue As Object

    Public Sub New()
    End Sub

    Public Sub New(value As Object, description As String, imageOptions As ImageListBoxItemImageOptions, tag As Object)
        mValue = value
        Me.Description = description
        If imageOptions IsNot Nothing Then Me.ImageOptions = imageOptions
        Me.Tag = tag
    End Sub

    Public Property Description As String = ""
    Public Property ImageOptions As New ImageListBoxItemImageOptions
    Public Property Tag As Object

    ' Shown as the item's text; a change redraws (and refilters) the list.
    Public Property Value As Object
        Get
            Return mValue
        End Get
        Set(value As Object)
            mValue = value
            Owner?.Refill()
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return If(mValue Is Nothing, "", mValue.ToString())
    End Function
End Class

' The full item list, kept whole and in order whatever the filter shows.
Public Class ImageListBoxItemCollection
    Inherits Collection(Of ImageListBoxItem)

    Private ReadOnly owner As ImageListBoxControl
    Private adding As Boolean

    Friend Sub New(control As ImageListBoxControl)
        owner = control
    End Sub

    Public Sub AddRange(items As ImageListBoxItem())
        adding = True
        For Each it In items
            Add(it)
        Next
        adding = False
        owner.Refill()
    End Sub

    Protected Overrides Sub InsertItem(index As Integer, item As ImageListBoxItem)
        item.Owner = owner
        MyBase.InsertItem(index, item)
        If Not adding Then owner.Refill()
    End Sub

    Protected Overrides Sub RemoveItem(index As Integer)
        MyBase.RemoveItem(index)
        owner.Refill()
    End Sub

    Protected Overrides Sub ClearItems()
        MyBase.ClearItems()
        owner.Refill()
    End Sub
End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

Public Class RepositoryItem
    Implements ISupportInitialize

    Public Property Name As String = ""
    Public ReadOnly Property Appearance As New AppearanceObject
    Public ReadOnly Property Buttons As New EditorButtonCollection

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class RepositoryItemSpinEdit
    Inherits RepositoryItem

    Friend Owner As SpinEdit
    Public Property MinValue As Decimal
    Public Property MaxValue As Decimal
    Public Property IsFloatValue As Boolean = True

    Public Overrides Sub EndInit()
        Owner?.ApplyProperties()
    End Sub
End Class

Public Class RepositoryItemSearchControl
    Inherits RepositoryItem

    Public Property Client As Control
    ''' <summary>
    ''' This stub never reads ShowSearchButton and never shows a search button, unlike DevExpress,
    ''' which shows one in the box when this is True.
    ''' </summary>
    Public Property ShowSearchButton As Boolean = True
End Class

Public Class RepositoryItemProgressBar
    Inherits RepositoryItem

    Public Property ProgressViewStyle As ProgressViewStyle
    Public Property ShowTitle As Boolean
    Public Property [Step] As Integer = 10
End Class

Public Class ClearButton
    Inherits EditorButton

    Public Sub New()
        MyBase.New(ButtonPredefines.Clear)
    End Sub
End Class

End Namespace
