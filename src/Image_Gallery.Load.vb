' Prepares the gallery form on load by running its setup steps in a fixed order and then firing
' the refresh button, so data loads only after the defaults, row filters, main view and category
' editor are in place. The fields hold state that these steps share: two cultures, a working
' DataSet, the query text, the target table name and a cache of loaded images. Each step catches
' its own exceptions and reports them in a Greek error dialog that includes the inner exception's
' full text.
Imports System.Data
Imports System.Data.DataTable
Imports DevExpress.Data.Filtering
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Blending
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Imports MySql.Data.MySqlClient

Partial Public Class Image_Gallery
    Inherits DevExpress.XtraEditors.XtraForm

    Private ReadOnly GR_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("el-GR")
    Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")
    Private ReadOnly TMP_DataSet As New DataSet
    Private Copy_Headers_Enabled As Boolean = False
    Private Query_GV_List As String = ""
    ''' <summary>
    ''' Default table name; it is not ReadOnly, so code elsewhere can change it.
    ''' </summary>
    Private SQL_Table_Name As String = "m0_image_gallery"

    ''' <summary>
    ''' Squeeze shrinks large images to fit the cell and keeps their aspect ratio, but does not
    ''' enlarge small ones.
    ''' </summary>
    Private ReadOnly Grid_PictureEdit As New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit With {
    .SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
}
    ' Dictionary για να μην αποθηκεύονται διπλά οι ίδιες εικόνες στη μνήμη
    Private ReadOnly Dic_Images As New Dictionary(Of String, Image)(StringComparer.OrdinalIgnoreCase)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Image_Gallery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If any step throws, the steps after it are skipped.
        Try
            Fr_Load_Defaults()
            Fr_Load_Row_Filters()
            Fr_Arxikopoihsh_View_Main()
            Fr_Load_Categories_Edit()
            ' Clicking the button in code reuses the refresh handler to load the data.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Image_Gallery_Load)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try
            RibbonControl1.ShowToolbarCustomizeItem = False
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
