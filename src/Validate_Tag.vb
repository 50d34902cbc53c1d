''' <summary>
''' The database field a grid column stands for, as its Tag carries it ("[PEG_DB].table.field"), read
''' when a cell of that column is validated (Eidh_Texn_Xar).
''' </summary>
Public Class Validate_Tag

    Public ReadOnly Tag As String

    Public Sub New(Tag As String)
        Me.Tag = Tag
    End Sub

End Class
