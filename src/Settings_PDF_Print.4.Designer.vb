Partial Class Settings_PDF_Print
    Inherits DevExpress.XtraEditors.XtraForm

End Class
