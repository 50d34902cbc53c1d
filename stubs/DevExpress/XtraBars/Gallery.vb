' Stand-in for the DevExpress WinForms suite (DevExpress.XtraBars.Ribbon gallery types), written from this program's calls.
' GalleryControl shows its groups' items in a ListView (large icons, grouped); a click raises Gallery.ItemClick.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars.Ribbon.Gallery
    Public Enum ItemCheckMode
        None
        SingleCheck
        SingleRadio
        Multiple
        SingleCheckInGroup
        SingleRadioInGroup
    End Enum
End Namespace

Namespace DevExpress.XtraBars.Ribbon

    Public Class GalleryItem
        Public Sub New()
        End Sub
        Public Sub New(image As Image, caption As String, description As String)
            Me.Image = image : Me.Caption = caption : Me.Description = description
        End Sub
        Public Property Image As Image
        Public Property Caption As String = ""
        Public Property Description As String = ""
        Public Property Value As Object
        Public Property Tag As Object
        Public Property Checked As Boolean
        Public Property Visible As Boolean = True
    End Class

    Public Class GalleryItemCollection
        Inherits OwnedCollection(Of GalleryItem)
        Friend Sub New(changed As Action)
            MyBase.New(Nothing, changed)
        End Sub
    End Class

    Public Class GalleryItemGroup
        Public Sub New()
            Items = New GalleryItemCollection(Sub() If Owner IsNot Nothing Then Owner.OnChanged())
        End Sub
        Public Property Caption As String = ""
        Public Property Visible As Boolean = True
        Public ReadOnly Property Items As GalleryItemCollection
        Friend Owner As BaseGallery
    End Class

    Public Class GalleryItemGroupCollection
        Inherits OwnedCollection(Of GalleryItemGroup)
        Friend Sub New(owner As BaseGallery)
            MyBase.New(Sub(g, owned) g.Owner = If(owned, owner, Nothing), AddressOf owner.OnChanged)
        End Sub
    End Class

    Public Class GalleryOptionsImageLoad
        Public Property AnimationType As ImageContentAnimationType
        Public Property AsyncLoad As Boolean
    End Class

    Public Class GalleryItemClickEventArgs
        Inherits EventArgs
        Public Sub New(gallery As BaseGallery, item As GalleryItem)
            Me.Gallery = gallery : Me.Item = item
        End Sub
        Public ReadOnly Property Gallery As BaseGallery
        Public ReadOnly Property Item As GalleryItem
    End Class

    Public Delegate Sub GalleryItemClickEventHandler(sender As Object, e As GalleryItemClickEventArgs)

    Public MustInherit Class BaseGallery
        Friend Changed As Action
        Protected Sub New()
            Groups = New GalleryItemGroupCollection(Me)
        End Sub
        Public ReadOnly Property Groups As GalleryItemGroupCollection
        Public Property ImageSize As Size = New Size(32, 32)
        Public Property ItemCheckMode As DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode
        Public Property ScaleImages As DefaultBoolean
        Public Property ShowItemText As Boolean
        Public ReadOnly Property OptionsImageLoad As New GalleryOptionsImageLoad()
        Public Event ItemClick As GalleryItemClickEventHandler
        Friend Sub OnChanged()
            If Changed IsNot Nothing Then Changed()
        End Sub
        Friend Sub RaiseItemClick(item As GalleryItem)
            RaiseEvent ItemClick(Me, New GalleryItemClickEventArgs(Me, item))
        End Sub
    End Class

    Public Class GalleryControlGallery
        Inherits BaseGallery
    End Class

    ''' <summary>A gallery of images: a ListView with one group per gallery group.</summary>
    Public Class GalleryControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _list As ListView
        Private ReadOnly _images As New ImageList() With {.ColorDepth = ColorDepth.Depth32Bit}
        Private _gallery As GalleryControlGallery

        Public Sub New()
            _list = New ListView() With {.Dock = DockStyle.Fill, .View = View.LargeIcon, .LargeImageList = _images, .MultiSelect = False, .HideSelection = False}
            Controls.Add(_list)
            AddHandler _list.ItemActivate, Sub() OnDoubleClick(EventArgs.Empty)
            AddHandler _list.SelectedIndexChanged, Sub()
                                                       If _list.SelectedItems.Count = 0 Then Return
                                                       Dim gi = TryCast(_list.SelectedItems(0).Tag, GalleryItem)
                                                       ' ItemClick follows the selection in this stub, so
                                                       ' arrow keys raise it and a second click on the
                                                       ' already selected item raises nothing, unlike
                                                       ' DevExpress, which raises ItemClick for each click
                                                       ' on an item.
                                                       If gi IsNot Nothing Then Gallery.RaiseItemClick(gi)
                                                   End Sub
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Gallery As GalleryControlGallery
            Get
                If _gallery Is Nothing Then
                    _gallery = New GalleryControlGallery()
                    _gallery.Changed = AddressOf Refill
                End If
                Return _gallery
            End Get
        End Property

        Private Sub Refill()
            _list.BeginUpdate()
            Try
                _list.Items.Clear()
                _list.Groups.Clear()
                _images.Images.Clear()
                Dim sz = Gallery.ImageSize
                _images.ImageSize = New Size(Math.Max(1, Math.Min(256, sz.Width)), Math.Max(1, Math.Min(256, sz.Height)))
                For Each g In Gallery.Groups
                    If Not g.Visible Then Continue For
                    Dim lg As New ListViewGroup(g.Caption)
                    _list.Groups.Add(lg)
                    ' Checked and ItemCheckMode are never read in this stub, so items are not
                    ' drawn checked and a click checks nothing, unlike DevExpress, where
                    ' ItemCheckMode decides how a click checks gallery items.
                    For Each it In g.Items
                        If Not it.Visible Then Continue For
                        Dim idx = -1
                        If it.Image IsNot Nothing Then
                            _images.Images.Add(it.Image)
                            idx = _images.Images.Count - 1
                        End If
                        _list.Items.Add(New ListViewItem(If(Gallery.ShowItemText, it.Caption, ""), idx, lg) With {.Tag = it, .ToolTipText = it.Description})
                    Next
                Next
            Finally
                _list.EndUpdate()
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The client area of a GalleryControl (the ListView does the drawing).</summary>
    Public Class GalleryControlClient
        Inherits Control
        Public Sub New()
            Visible = False
        End Sub
        Public Property GalleryControl As GalleryControl
    End Class

End Namespace
