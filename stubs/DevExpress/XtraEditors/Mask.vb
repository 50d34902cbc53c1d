' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors.Mask: input mask settings), written from this program's calls.

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Numeric
    End Enum

    ''' <summary>The older mask settings (Properties.Mask).</summary>
    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
    End Class

    ''' <summary>The newer mask settings (Properties.MaskSettings): named values set with Set("mask", "n2").</summary>
    Partial Public Class MaskSettings
        Private ReadOnly fValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Sub [Set](name As String, value As Object)
            fValues(name) = value
        End Sub

        Public Function [Get](name As String) As Object
            Dim v As Object = Nothing
            fValues.TryGetValue(name, v)
            Return v
        End Function

        Public Property MaskExpression As String
            Get
                Return TryCast([Get]("mask"), String)
            End Get
            Set(value As String)
                [Set]("mask", value)
            End Set
        End Property

        ''' <summary>Lets the caller fill a typed settings object (its MaskExpression is kept).</summary>
        Public Sub Configure(Of T As New)(configure As Action(Of T))
            Dim s As New T()
            If configure IsNot Nothing Then configure(s)
            Try
                Dim p = GetType(T).GetProperty("MaskExpression")
                If p IsNot Nothing Then
                    Dim m = TryCast(p.GetValue(s, Nothing), String)
                    If m IsNot Nothing Then MaskExpression = m
                End If
                Dim vt = GetType(T).GetProperty("ValueType")
                If vt IsNot Nothing Then [Set]("valueType", vt.GetValue(s, Nothing))
            Catch
            End Try
        End Sub
    End Class

End Namespace
