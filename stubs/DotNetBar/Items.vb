' Stand-in for DevComponents DotNetBar: items (BaseItem, ButtonItem, MetroTileItem, TabItem, GalleryContainer, ComboItem) and their collections.
Imports System.ComponentModel

Namespace Global.DevComponents.DotNetBar

    ''' <summary>An item shown by a host control (menu entry, tile, tab); not a control itself.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class BaseItem
        Inherits Component

        Public Event Click As EventHandler
        Public Event MouseEnter As EventHandler
        Public Event MouseLeave As EventHandler

        ''' <summary>Called when something that changes the item's look changes (set by the host).</summary>
        Friend Changed As Action

        Private _name As String = ""
        Private _text As String = ""
        Private _visible As Boolean = True
        Private _enabled As Boolean = True

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                NotifyChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                NotifyChanged()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                NotifyChanged()
            End Set
        End Property

        Public Property Tag As Object

        Friend Sub NotifyChanged()
            Changed?.Invoke()
        End Sub

        ''' <summary>Raises Click with the item as sender.</summary>
        Friend Sub DoClick()
            If _enabled Then RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Sub DoMouseEnter()
            RaiseEvent MouseEnter(Me, EventArgs.Empty)
        End Sub

        Friend Sub DoMouseLeave()
            RaiseEvent MouseLeave(Me, EventArgs.Empty)
        End Sub

        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    ''' <summary>The items of a host (SubItems, Items); tells the host when it changes.</summary>
    Public Class SubItemsCollection
        Inherits CollectionBase

        Private ReadOnly _changed As Action

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        Public Function Add(item As BaseItem) As Integer
            Return List.Add(item)
        End Function

        Public Sub AddRange(items As BaseItem())
            For Each it In items
                List.Add(it)
            Next
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As BaseItem
            Get
                Return CType(List(index), BaseItem)
            End Get
        End Property

        Protected Overrides Sub OnInsertComplete(index As Integer, value As Object)
            _changed?.Invoke()
        End Sub

        Protected Overrides Sub OnRemoveComplete(index As Integer, value As Object)
            CType(value, BaseItem).Changed = Nothing
            _changed?.Invoke()
        End Sub

        Protected Overrides Sub OnClear()
            For Each it As BaseItem In List
                it.Changed = Nothing
            Next
        End Sub

        Protected Overrides Sub OnClearComplete()
            _changed?.Invoke()
        End Sub
    End Class

    ''' <summary>A menu entry; with SubItems it opens a drop-down menu of them.</summary>
    Public Class ButtonItem
        Inherits BaseItem

        Public ReadOnly Property SubItems As New SubItemsCollection(Nothing)
        Public Property AutoExpandOnClick As Boolean
        Public Property BeginGroup As Boolean
        Public Property GlobalItem As Boolean = True
    End Class

    ''' <summary>A container item with a title (kept with its settings; it shows no entries of its own).</summary>
    Public Class GalleryContainer
        Inherits BaseItem

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property TitleStyle As New ElementStyle
        Public Property EnableGalleryPopup As Boolean = True
        Public Property LayoutOrientation As eOrientation
        Public Property MinimumSize As Size
        Public Property MultiLine As Boolean = True
        Public Property PopupUsesStandardScrollbars As Boolean = True
    End Class

    ''' <summary>A tab of a TabControl; AttachedControl is the page shown while the tab is selected.</summary>
    Public Class TabItem
        Inherits BaseItem

        Private _attached As Control
        Friend Owner As TabControl

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property AttachedControl As Control
            Get
                Return _attached
            End Get
            Set(value As Control)
                _attached = value
                Owner?.ApplySelection()
            End Set
        End Property
    End Class

    ''' <summary>The tabs of a TabControl.</summary>
    Public Class TabsCollection
        Inherits CollectionBase

        Private ReadOnly _owner As TabControl

        Friend Sub New(owner As TabControl)
            _owner = owner
        End Sub

        Public Function Add(tab As TabItem) As Integer
            Return List.Add(tab)
        End Function

        Default Public ReadOnly Property Item(index As Integer) As TabItem
            Get
                Return CType(List(index), TabItem)
            End Get
        End Property

        Protected Overrides Sub OnInsertComplete(index As Integer, value As Object)
            Dim t = CType(value, TabItem)
            t.Owner = _owner
            t.Changed = AddressOf _owner.TabsChanged
            _owner.TabsChanged()
        End Sub

        Protected Overrides Sub OnRemoveComplete(index As Integer, value As Object)
            CType(value, TabItem).Owner = Nothing
            _owner.TabsChanged()
        End Sub

        Protected Overrides Sub OnClearComplete()
            _owner.TabsChanged()
        End Sub
    End Class

    ''' <summary>Builds a drop-down menu (ContextMenuStrip) from items; a click on an entry raises the item's Click.</summary>
    Friend Module ItemMenu

        Friend Sub Fill(dest As ToolStripItemCollection, items As SubItemsCollection)
            For Each it As BaseItem In items
                If Not it.Visible Then Continue For
                Dim bi = TryCast(it, ButtonItem)
                If bi IsNot Nothing AndAlso bi.BeginGroup AndAlso dest.Count > 0 Then dest.Add(New ToolStripSeparator())
                Dim mi As New ToolStripMenuItem(it.Text)
                mi.Enabled = it.Enabled
                If bi IsNot Nothing AndAlso bi.SubItems.Count > 0 Then
                    Fill(mi.DropDownItems, bi.SubItems)
                Else
                    Dim target = it
                    AddHandler mi.Click, Sub(s, e) target.DoClick()
                End If
                dest.Add(mi)
            Next
        End Sub

        ''' <summary>Fills menu with items (old entries are disposed) and shows it under the given control.</summary>
        Friend Sub ShowUnder(menu As ContextMenuStrip, items As SubItemsCollection, owner As Control)
            Dim old = menu.Items.Cast(Of ToolStripItem)().ToList()
            menu.Items.Clear()
            For Each o In old
                o.Dispose()
            Next
            menu.Font = owner.Font
            Fill(menu.Items, items)
            If menu.Items.Count > 0 Then menu.Show(owner, New Point(0, owner.Height))
        End Sub

    End Module

End Namespace

Namespace Global.DevComponents.DotNetBar.Metro

    ''' <summary>A tile of a MetroTilePanel: text, image, colours; a click on it raises Click (sender = the tile).</summary>
    Public Class MetroTileItem
        Inherits BaseItem

        Private _image As Image
        Private _tileSize As New Size(150, 150)

        Public ReadOnly Property TileStyle As New ElementStyle

        Public Sub New()
            TileStyle.Changed = AddressOf NotifyChanged
        End Sub

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                NotifyChanged()
            End Set
        End Property

        Public Property TileSize As Size
            Get
                Return _tileSize
            End Get
            Set(value As Size)
                _tileSize = value
                NotifyChanged()
            End Set
        End Property

        Public Property ImageIndent As Point
        Public Property ImageTextAlignment As ContentAlignment = ContentAlignment.MiddleCenter
        Public Property SymbolColor As Color = Color.Empty
        Public Property SymbolSet As eSymbolSet
        Public Property TileColor As eMetroTileColor
    End Class

End Namespace

Namespace Global.DevComponents.Editors

    ''' <summary>An entry of a combo box; shows its Text.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class ComboItem
        Inherits Component

        Public Property Text As String = ""

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

End Namespace
