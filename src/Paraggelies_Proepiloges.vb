' Declares state shared across the other parts of this partial class.
Imports DevExpress.XtraEditors

Partial Public Class Paraggelies_Proepiloges

#Region "Public Variables"
    Public Do_Edit As Boolean
    Public Last_Inserted_ID As Integer = 0
#End Region

#Region "Private Variables"
    ''' <summary>
    ''' Created once as en-US, so formatting with it does not follow the machine's regional
    ''' settings.
    ''' </summary>
    Private ReadOnly US_Culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly TMP_DataSet As New DataSet
#End Region

End Class
