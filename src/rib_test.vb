''' <summary>
''' Declares an empty public class that has no members, fields or behavior.
''' </summary>
Public Class rib_test

End Class
