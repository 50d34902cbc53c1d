' Stand-in for the DevExpress WinForms suite (DevExpress.XtraTab: tab control and pages), written from this program's calls.
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    Public Class XtraTabPageImageOptions
        Private ReadOnly fPage As XtraTabPage
        Private fImage As Image
        Friend Sub New(page As XtraTabPage)
            fPage = page
        End Sub
        Public Property Image As Image
            Get
                Return fImage
            End Get
            Set(value As Image)
                fImage = value
                fPage.SetImage(value)
            End Set
        End Property
    End Class

    Public Class PageAppearance
        ''' <summary>
        ''' Nothing in this class paints with Header, so its settings never reach the screen,
        ''' whereas DevExpress draws page headers with them.
        ''' </summary>
        Public ReadOnly Property Header As New AppearanceObject()
    End Class

    Public Class XtraTabPage
        Inherits TabPage
        Private fImageOptions As XtraTabPageImageOptions
        Private fEnabled As Boolean = True

        Public ReadOnly Property ImageOptions As XtraTabPageImageOptions
            Get
                If fImageOptions Is Nothing Then fImageOptions = New XtraTabPageImageOptions(Me)
                Return fImageOptions
            End Get
        End Property

        Public ReadOnly Property Appearance As New PageAppearance()
        Public Property ScrollBarSmallChange As Integer

        Public Property PageEnabled As Boolean
            Get
                Return fEnabled
            End Get
            Set(value As Boolean)
                fEnabled = value
                Enabled = value
            End Set
        End Property


        Friend Sub SetImage(img As Image)
            Dim tc = TryCast(Parent, TabControl)
            If tc Is Nothing OrElse img Is Nothing Then Return
            If tc.ImageList Is Nothing Then tc.ImageList = New ImageList() With {.ColorDepth = ColorDepth.Depth32Bit}
            tc.ImageList.Images.Add(img)
            ImageIndex = tc.ImageList.Images.Count - 1
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If fImageOptions IsNot Nothing AndAlso fImageOptions.Image IsNot Nothing Then SetImage(fImageOptions.Image)
        End Sub
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements System.ComponentModel.ISupportInitialize
        Private fShowHeader As DefaultBoolean = DefaultBoolean.Default

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property

        Public Shadows Property MultiLine As DefaultBoolean
            Get
                Return If(MyBase.Multiline, DefaultBoolean.True, DefaultBoolean.False)
            End Get
            Set(value As DefaultBoolean)
                MyBase.Multiline = (value = DefaultBoolean.True)
            End Set
        End Property

        Public Property ShowTabHeader As DefaultBoolean
            Get
                Return fShowHeader
            End Get
            Set(value As DefaultBoolean)
                fShowHeader = value
                ' Only False changes anything here, and it shrinks the headers to flat one-pixel
                ' buttons; setting True or Default afterwards leaves them shrunk, whereas
                ' DevExpress hides the header strip and shows it again.
                If value = DefaultBoolean.False Then
                    SizeMode = TabSizeMode.Fixed
                    ItemSize = New Size(0, 1)
                    Appearance = TabAppearance.FlatButtons
                End If
            End Set
        End Property


        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            Dim p = TryCast(e.TabPage, XtraTabPage)
            If p IsNot Nothing AndAlso Not p.PageEnabled Then e.Cancel = True
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
