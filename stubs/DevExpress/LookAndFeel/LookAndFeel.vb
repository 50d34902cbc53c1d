' Stand-in for the DevExpress WinForms suite (DevExpress.LookAndFeel: skins, kept as plain settings), written from this program's calls.

Namespace DevExpress.LookAndFeel

    ''' <summary>A named skin (only its name is kept).</summary>
    Public Class SkinStyle
        Public Sub New(name As String)
            Me.Name = name
        End Sub
        Public ReadOnly Property Name As String
        Public Shared ReadOnly Property Bezier As New SkinStyle("The Bezier")
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>Look-and-feel settings of a control or form (plain properties).</summary>
    Public Class UserLookAndFeel
        Public Sub New(owner As Object)
            Me.Owner = owner
        End Sub
        Friend ReadOnly Owner As Object
        Friend SkinName As String = "The Bezier"
        Friend UseDefaultLookAndFeel As Boolean = True

        Public Sub SetSkinStyle(style As SkinStyle)
            If style IsNot Nothing Then SkinName = style.Name
            UseDefaultLookAndFeel = False
        End Sub
    End Class

    ''' <summary>Named skin colours.</summary>
    Public NotInheritable Class DXSkinColors
        Private Sub New()
        End Sub
        Public NotInheritable Class FillColors
            Private Sub New()
            End Sub
            Public Shared ReadOnly Property Primary As Color = Color.FromArgb(80, 141, 216)
            Public Shared ReadOnly Property Success As Color = Color.FromArgb(87, 166, 74)
            Public Shared ReadOnly Property Danger As Color = Color.FromArgb(222, 84, 71)
        End Class
    End Class

End Namespace
