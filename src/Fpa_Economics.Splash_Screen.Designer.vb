Partial Class Fpa_Economics
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Columns"
#End Region
#Region "Grid Controls"
#End Region
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
End Class
