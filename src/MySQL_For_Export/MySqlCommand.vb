Namespace MySQL_For_Export
    ''' <summary>
    ''' Friend class with no members, visible only within its assembly.
    ''' </summary>
    Friend Class MySqlCommand

    End Class
End Namespace
