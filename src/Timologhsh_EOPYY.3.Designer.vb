Partial Class Timologhsh_EOPYY
    Inherits DevExpress.XtraEditors.XtraForm

End Class
