Imports System.Drawing
Imports System.Windows.Forms

<ToolboxBitmap(GetType(BookmarkMenuItem), "MenuItemEx")>
<System.Windows.Forms.Design.ToolStripItemDesignerAvailability(System.Windows.Forms.Design.ToolStripItemDesignerAvailability.All)>
Partial Public NotInheritable Class BookmarkMenuItem
    Inherits ToolStripMenuItem

#Region "Windows Form Designer generated code "

    ''' <summary>
    ''' Every constructor overload ends by calling Initialize, so the selection timer gets its
    ''' interval whichever overload builds the item.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Initialize()
    End Sub

    Public Sub New(text As String)
        MyBase.New(text, Nothing, CType(Nothing, EventHandler))
        Initialize()
    End Sub

    Public Sub New(image As Image)
        MyBase.New(Nothing, image, CType(Nothing, EventHandler))
        Initialize()
    End Sub

    Public Sub New(text As String, image As Image)
        MyBase.New(text, image, CType(Nothing, EventHandler))
        Initialize()
    End Sub

    Public Sub New(text As String, image As Image, onClick As EventHandler)
        MyBase.New(text, image, onClick)
        Initialize()
    End Sub

    Public Sub New(text As String, image As Image, onClick As EventHandler, name As String)
        MyBase.New(text, image, onClick, name)
        Initialize()
    End Sub

    Public Sub New(text As String, image As Image, ParamArray dropDownItems As ToolStripItem())
        MyBase.New(text, image, dropDownItems)
        Initialize()
    End Sub

    ''' <summary>
    ''' The base constructor used here has no shortcut parameter, so ShortcutKeys is assigned after
    ''' base construction and Initialize have run.
    ''' </summary>
    Public Sub New(text As String, image As Image, onClick As EventHandler, shortcutKeys As Keys)
        MyBase.New(text, image, onClick)
        Initialize()
        Me.ShortcutKeys = shortcutKeys
    End Sub

    ''' <summary>
    ''' Subscribed in OnOwnerChanged; it repaints because the Enabled getter depends on the owner's
    ''' Checked state.
    ''' </summary>
    Private Sub OwnerItem_CheckedChanged(sender As Object, e As EventArgs)
        Invalidate()
    End Sub

    ''' <summary>
    ''' Raised by OnTick about 10 ms after a paint that happens while the item is selected.
    ''' </summary>
    Public Event Elapsed(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on OnTick binds to its Tick event.
    ''' </summary>
    Private WithEvents m_tmrSelectEvent As New Timer

    ''' <summary>
    ''' A 10 ms interval, so Elapsed follows a selected paint almost at once.
    ''' </summary>
    Private Sub Initialize()
        m_tmrSelectEvent.Interval = 10
    End Sub

#End Region

    Private m_rectBounds As Rectangle
    Private m_blnMouseDown As Boolean = False
    Private m_blnMouseOver As Boolean = False
    Private m_blnShowCount As Boolean
    Private m_blnShowError As Boolean
    Private m_blnShowCritical As Boolean
    Private m_intStarCount As Integer
    Private m_blnShowAsterisk As Boolean
    Private m_strBadgeText As String
    Private m_blnFlagged As Boolean

    ''' <summary>
    ''' Not an override, so the flag changes only when a caller invokes this method directly; it
    ''' repaints, then forwards to the base OnMouseDown.
    ''' </summary>
    Protected Sub HandleMouseDown(e As System.Windows.Forms.MouseEventArgs)
        m_blnMouseDown = True
        Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>
    ''' Invalidate is called before the base handler so the hover state is redrawn.
    ''' </summary>
    Protected Overrides Sub OnMouseEnter(e As System.EventArgs)
        m_blnMouseOver = True
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(e As System.EventArgs)
        m_blnMouseOver = False
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Sub HandleMouseUp(e As System.Windows.Forms.MouseEventArgs)
        m_blnMouseDown = False
        MyBase.OnMouseUp(e)
    End Sub

    ''' <summary>
    ''' Subscribes only if the owner is a ToolStripMenuItem whose CheckOnClick is already true at
    ''' the moment ownership changes; turning CheckOnClick on later adds no handler.
    ''' </summary>
    Protected Overrides Sub OnOwnerChanged(e As System.EventArgs)
        Dim objItemOwner As ToolStripMenuItem = TryCast(OwnerItem, ToolStripMenuItem)
        If objItemOwner IsNot Nothing Then
            If objItemOwner.CheckOnClick Then
                AddHandler objItemOwner.CheckedChanged, AddressOf OwnerItem_CheckedChanged
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts recursively. An item whose Tag starts with the first resource prefix adds 1. An item
    ''' whose Tag starts with the second prefix adds the count of its own drop-down items, and it
    ''' must be a BookmarkMenuItem or the CType throws InvalidCastException. Untagged or other tags
    ''' add 0. Example: two first-prefix items plus one second-prefix item holding three
    ''' first-prefix children gives 2 + 3 = 5.
    ''' </summary>
    Private Function CountDropDownItems(items As ToolStripItemCollection) As Integer
        Dim intCount As Integer = 0
        For Each item As ToolStripItem In items
            If item.Tag IsNot Nothing Then
                If item.Tag.ToString().StartsWith(StringResources.GetString(910715019)) Then
                    intCount += 1
                ElseIf item.Tag.ToString().StartsWith(StringResources.GetString(910718304)) Then
                    intCount += CountDropDownItems((CType(item, BookmarkMenuItem)).DropDownItems)
                End If
            End If
        Next item
        Return intCount
    End Function

    ''' <summary>
    ''' Paints the base item, then draws at most one right-aligned annotation, chosen in this order:
    ''' item count, badge text, critical marker, error marker, asterisks.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Dim intCount As New Integer

        ' Any exception from base painting is swallowed, so the annotation step still runs.
        Try
            MyBase.OnPaint(e)
        Catch ex As Exception
        End Try
        ' Start has no effect while the timer is already running, so Elapsed fires once per run;
        ' OnTick stops the timer, and the next selected paint arms it again.
        If Selected Then
            m_tmrSelectEvent.Start()
        End If

        ' The count shows only when ShowItemCount is set and drop-down items exist. It is inserted
        ' into a resource format string and drawn in a 6.75 pt font.
        If ShowItemCount AndAlso DropDownItems.Count > 0 Then
            intCount = Me.CountDropDownItems(DropDownItems)
            Owner.Renderer.DrawItemText(New ToolStripItemTextRenderEventArgs(e.Graphics, Me, String.Format(StringResources.GetString(910715710), intCount), ContentRectangle, ForeColor, New Font(Font.FontFamily, 6.75F, FontStyle.Regular, GraphicsUnit.Point), ContentAlignment.MiddleRight))
        ElseIf Not String.IsNullOrEmpty(BadgeText) Then
            Owner.Renderer.DrawItemText(New ToolStripItemTextRenderEventArgs(e.Graphics, Me, BadgeText, ContentRectangle, Color.MidnightBlue, New Font(Font.FontFamily, 6.75F, FontStyle.Regular, GraphicsUnit.Point), ContentAlignment.MiddleRight))
        ElseIf ShowCritical Then
            Owner.Renderer.DrawItemText(New ToolStripItemTextRenderEventArgs(e.Graphics, Me, StringResources.GetString(910715684), ContentRectangle, Color.Red, New Font(Font.FontFamily, 6.75F, FontStyle.Regular, GraphicsUnit.Point), ContentAlignment.MiddleRight))
        ElseIf ShowError Then
            Owner.Renderer.DrawItemText(New ToolStripItemTextRenderEventArgs(e.Graphics, Me, StringResources.GetString(910716112), ContentRectangle, Color.MidnightBlue, New Font(Font.FontFamily, 6.75F, FontStyle.Regular, GraphicsUnit.Point), ContentAlignment.MiddleRight))
        ElseIf ShowAsterisk AndAlso Owner IsNot Nothing Then
            Owner.Renderer.DrawItemText(New ToolStripItemTextRenderEventArgs(e.Graphics, Me, String.Empty.PadRight(StarCount, "*"c) & StringResources.GetString(910718578), ContentRectangle, Color.MidnightBlue, New Font(Font.FontFamily, 7, FontStyle.Bold, GraphicsUnit.Point), ContentAlignment.MiddleRight))
        End If
    End Sub

    ''' <summary>
    ''' Stopping before raising the event keeps Elapsed to one firing per timer start.
    ''' </summary>
    Private Sub OnTick(sender As Object, e As EventArgs) Handles m_tmrSelectEvent.Tick
        m_tmrSelectEvent.[Stop]()
        RaiseEvent Elapsed(Me, New EventArgs())
    End Sub

#Region "Public"

    ''' <summary>
    ''' Outside design mode, when the owner is a CheckOnClick menu item, this item reads as enabled
    ''' only if its base Enabled is true and the owner is checked. Example: after setting Enabled =
    ''' True under an unchecked owner, the getter still returns False.
    ''' </summary>
    Public Overrides Property Enabled() As Boolean
        Get
            Dim objItemOwner As ToolStripMenuItem = TryCast(OwnerItem, ToolStripMenuItem)
            If (Not DesignMode) AndAlso (objItemOwner IsNot Nothing) AndAlso (objItemOwner.CheckOnClick) Then
                If (Not MyBase.Enabled) OrElse (Not objItemOwner.Checked) Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return MyBase.Enabled
            End If
        End Get
        Set(value As Boolean)
            MyBase.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' The display properties only store values and do not invalidate; changes show on the next
    ''' paint.
    ''' </summary>
    Public Property ShowItemCount() As Boolean
        Get
            Return m_blnShowCount
        End Get
        Set(value As Boolean)
            m_blnShowCount = value
        End Set
    End Property

    Public Property ShowError() As Boolean
        Get
            Return m_blnShowError
        End Get
        Set(value As Boolean)
            m_blnShowError = value
        End Set
    End Property

    Public Property ShowCritical() As Boolean
        Get
            Return m_blnShowCritical
        End Get
        Set(value As Boolean)
            m_blnShowCritical = value
        End Set
    End Property

    Public Property StarCount() As Integer
        Get
            Return m_intStarCount
        End Get
        Set(value As Integer)
            m_intStarCount = value
        End Set
    End Property

    Public Property ShowAsterisk() As Boolean
        Get
            Return m_blnShowAsterisk
        End Get
        Set(value As Boolean)
            m_blnShowAsterisk = value
        End Set
    End Property

    Public Property BadgeText() As String
        Get
            Return m_strBadgeText
        End Get
        Set(value As String)
            m_strBadgeText = value
        End Set
    End Property

    Public Property Flagged() As Boolean
        Get
            Return m_blnFlagged
        End Get
        Set(value As Boolean)
            m_blnFlagged = value
        End Set
    End Property

#End Region

End Class
