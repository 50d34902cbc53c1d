Partial Class Paraggelies_Proepiloges
    Inherits DevExpress.XtraEditors.XtraForm

End Class
