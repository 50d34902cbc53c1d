' Two MySQL query templates add up rows of a55 joined through i01_kin2, i01 and i00, filtered by a
' date range, a list of a01 codes and i00.p9902 = 2. Query_List folds everything into one row per
' i00.pno, while Query_Analysh_Ana_Pelath splits each item by a01.nr01 as well. Both first raise
' group_concat_max_len for the same session so that long concatenated lists are not cut at the
' default of 1024 bytes. The [PEG_DB] and [%%...%%] tokens must be replaced before either text can
' run. The cultures, DataSet and grid repository editors are form-level state shared across the
' class, and the constructor only builds the designer controls.
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraEditors

Partial Public Class Pwlhseis_Akoustikwn_Group_Eidos
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Grouped only by i00.pno, so the customer columns stay commented out and text fields are
	''' merged with GROUP_CONCAT DISTINCT joined by ' [] '. A price column shows a value only if
	''' every row agrees: for timh1 values 5 and 5 the average 5 equals the single distinct value
	''' '5', giving 5; for 4 and 6 the average 5 does not match the list '4,6', giving 0. The flag
	''' columns map NULL, 'F' or '0' to 'F' and anything else to 'T', except p203, which is
	''' inverted. The date bounds compare a55.p01 inclusively against the substituted strings.
	''' </summary>
	ReadOnly Query_List As String = "SET SESSION group_concat_max_len = 1000000;
				SELECT
/*					IFNULL(a01.nr01, '')																				 AS `Κωδ. Πελάτη`,
					IFNULL(a01.p19, '')																					 AS `Επωνυμία Πελάτη`,
					GROUP_CONCAT(DISTINCT YEAR(CAST(i01_kin2.p013 AS DATETIME)) ORDER BY i01_kin2.p013 SEPARATOR ' [] ') AS `Έτος Κίνησης`,            */
					GROUP_CONCAT(DISTINCT IFNULL(i01.p01, '') SEPARATOR ' [] ')											 AS `Κωδ. Είδους Κίνησης`,
					GROUP_CONCAT(DISTINCT IFNULL(i01.p02, '') SEPARATOR ' [] ')											 AS `Περιγραφή Είδους Κίνησης`,
					GROUP_CONCAT(DISTINCT IFNULL(i01.p0601, '') SEPARATOR '\r\n')										 AS `Αιτιολογία Είδους Κίνησης`,
					ROUND(IFNULL(SUM(IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.sposex, 0)) ,0) ,3)						 AS `Ποσότητα Κίνησης (Τεμαχιακή)`,
					ROUND(IFNULL(SUM(IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex,  0)) ,0) ,3)						 AS `Ποσότητα Κίνησης (Αξιακή)`,
					ROUND(SUM(IFNULL(i01_kin2.koex, 0)), 3)																 AS `Αξία Κίνησης (Με Φόρους)`,
					ROUND(SUM(IFNULL(i01_kin2.fpaex, 0)), 3)															 AS `Φ.Π.Α Κίνησης`,
					ROUND(IFNULL(SUM(i01_kin2.koex + i01_kin2.fpaex), 0), 3)											 AS `Τελική Αξία Κίνησης`,

					GROUP_CONCAT(DISTINCT IFNULL(i00.pno, '') SEPARATOR ' [] ')                                       AS `Κωδικός`,
	                GROUP_CONCAT(DISTINCT IFNULL(i00.name, '') SEPARATOR ' [] ')									  AS `Περιγραφή`,
		            GROUP_CONCAT(DISTINCT IFNULL(i00.p9000, '') SEPARATOR ' [] ')									  AS `Δεύτερη Περιγραφή`,
			        GROUP_CONCAT(DISTINCT IFNULL(i49.p02, '') SEPARATOR ' [] ')										  AS `Κατασκευαστής`,
				    GROUP_CONCAT(DISTINCT IFNULL(i21.p00, '') SEPARATOR ' [] ')										  AS `Ομάδα`, 
					GROUP_CONCAT(DISTINCT IFNULL(i22.p00, '') SEPARATOR ' [] ')										  AS `Υποομάδα`, 
	                GROUP_CONCAT(DISTINCT IFNULL(i00.p01, '') SEPARATOR ' [] ')										  AS `Barcode`,
		            GROUP_CONCAT(DISTINCT IFNULL(i00.p9001, '') SEPARATOR ' [] ')									  AS `Κωδικός Εργοστασίου`,
			        GROUP_CONCAT(DISTINCT IFNULL(i10.p02, '') SEPARATOR ' [] ')										  AS `Τύπος Είδους`,
				    ROUND(IFNULL(i13.p03, 0), 2)										                              AS `Φ.Π.Α (%)`,
					IF( SUM(i00.timh1) / COUNT(i00.timh1) = GROUP_CONCAT(DISTINCT i00.timh1), ROUND(i00.timh1, 3), 0) AS `Τιμή Κόστους`,
	                IF( SUM(i00.p610)  / COUNT(i00.p610)  = GROUP_CONCAT(DISTINCT i00.p610),  ROUND(i00.p610,  3), 0) AS `Τιμή Αγοράς`,
		            IF( SUM(i00.timh4) / COUNT(i00.timh4) = GROUP_CONCAT(DISTINCT i00.timh4), ROUND(i00.timh4, 3), 0) AS `Τιμή Υπερχονδρικής`,
			        IF( SUM(i00.timh3) / COUNT(i00.timh3) = GROUP_CONCAT(DISTINCT i00.timh3), ROUND(i00.timh3, 3), 0) AS `Τιμή Χονδρικής`,
				    IF( SUM(i00.timh2) / COUNT(i00.timh2) = GROUP_CONCAT(DISTINCT i00.timh2), ROUND(i00.timh2, 3), 0) AS `Τιμή Λιανικής`,
                    IF(IFNULL(i00.ps01, 'F') IN ('F','0'), 'F', 'T')												  AS `Παρακολουθεί Serial Number`,
	                IF(IFNULL(i00.p904, 'F') IN ('F','0'), 'F', 'T')												  AS `Παρακολουθεί Παρτίδες`,
		            IF(IFNULL(i00.p203, 'F') IN ('F','0'), 'T', 'F')												  AS `Ενεργό Για Πωλήσεις`,

					Style.p02																						  AS 'Στυλ',
					Montelo.p02																						  AS 'Μοντέλο',
					Typos.p02																						  AS 'Τύπος',
					Seira.p02																						  AS 'Σειρά',

					CAST(CONCAT(i00.remfdate, ' ', i00.remftime) AS DATETIME)										  AS `Ημ. Καταχώρησης`,
				    i00.remfuser																					  AS `Χρήστης Καταχώρησης`,
	                CAST(CONCAT(i00.remdate, ' ', i00.remtime) AS DATETIME)											  AS `Ημ. Τελευταίας Τροποποίησης`,
		            i00.remuser																						  AS `Χρήστης Τελευταίας Τροποποίησης`

	            FROM [PEG_DB].a55
		        LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
			    LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
				LEFT JOIN [PEG_DB].i01      ON i01_kin2.nr01 = i01.nr01
	            LEFT JOIN [PEG_DB].a10      ON a55.p05       = a10.p01
		        LEFT JOIN [PEG_DB].t02      ON a10.p04       = t02.p01
			    LEFT JOIN [PEG_DB].i15      ON a10.p05       = i15.p01
				LEFT JOIN [PEG_DB].i00      ON i01.p01       = i00.pno
	            LEFT JOIN [PEG_DB].i13      ON i00.fpa       = i13.p01
		        LEFT JOIN [PEG_DB].i10      ON i00.p62       = i10.p01
			    LEFT JOIN [PEG_DB].i49      ON i00.p9907     = i49.p01
				LEFT JOIN [PEG_DB].i21      ON i00.p9901     = i21.nr01
	            LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01

				LEFT JOIN [PEG_DB].i39 AS `i39_Style`   ON i00.nr01 = i39_Style.i00   AND i39_Style.p07=3   AND i39_Style.p02 = 1
				LEFT JOIN [PEG_DB].i39 AS `i39_Montelo` ON i00.nr01 = i39_Montelo.i00 AND i39_Montelo.p07=3 AND i39_Montelo.p02 = 2
				LEFT JOIN [PEG_DB].i39 AS `i39_Typos`   ON i00.nr01 = i39_Typos.i00   AND i39_Typos.p07=3   AND i39_Typos.p02 = 3
				LEFT JOIN [PEG_DB].i39 AS `i39_Seira`   ON i00.nr01 = i39_Seira.i00   AND i39_Seira.p07=3   AND i39_Seira.p02 = 4
				LEFT JOIN [PEG_DB].i60 AS `Style`		ON i39_Style.p08 = Style.nr01
				LEFT JOIN [PEG_DB].i60 AS `Montelo`		ON i39_Montelo.p08 = Montelo.nr01
				LEFT JOIN [PEG_DB].i60 AS `Typos`		ON i39_Typos.p08 = Typos.nr01
				LEFT JOIN [PEG_DB].i60 AS `Seira`		ON i39_Seira.p08 = Seira.nr01

		        WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i00.p9902 = 2
				GROUP BY i00.pno
				ORDER BY i00.pno"

	''' <summary>
	''' Per-customer breakdown that groups by item and customer and sorts by customer name. Like
	''' Query_List, the [PEG_DB], date and customer tokens need replacing.
	''' </summary>
	Private Query_Analysh_Ana_Pelath As String = "SET SESSION group_concat_max_len = 1000000;
				SELECT
					GROUP_CONCAT(DISTINCT IFNULL(i01.p01, '') SEPARATOR ' [] ')											 AS `Κωδ. Είδους Κίνησης`,
					IFNULL(a01.nr01, '')																				 AS `Κωδ. Πελάτη`, 
					IFNULL(a01.p19, '')																					 AS `Επωνυμία Πελάτη`, 
					GROUP_CONCAT(DISTINCT IFNULL(i01.p0601, '') SEPARATOR '\r\n')										 AS `Αιτιολογία Είδους Κίνησης`,
					ROUND(IFNULL(SUM(IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.sposex, 0)) ,0) ,3)						 AS `Ποσότητα Κίνησης (Τεμαχιακή)`,
					ROUND(IFNULL(SUM(IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex,  0)) ,0) ,3)						 AS `Ποσότητα Κίνησης (Αξιακή)`,
					ROUND(SUM(IFNULL(i01_kin2.koex, 0)), 3)																 AS `Αξία Κίνησης (Με Φόρους)`,
					ROUND(SUM(IFNULL(i01_kin2.fpaex, 0)), 3)															 AS `Φ.Π.Α Κίνησης`,
					ROUND(IFNULL(SUM(i01_kin2.koex + i01_kin2.fpaex), 0), 3)											 AS `Τελική Αξία Κίνησης`

	            FROM [PEG_DB].a55
		        LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
			    LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
				LEFT JOIN [PEG_DB].i01      ON i01_kin2.nr01 = i01.nr01
				LEFT JOIN [PEG_DB].i00      ON i01.p01       = i00.pno

		        WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i00.p9902 = 2
	            GROUP BY i00.pno, a01.nr01
				ORDER BY a01.p19"

	''' <summary>
	''' Greek culture built from the el-GR name; it uses a comma as the decimal separator, so
	''' numbers formatted or parsed with it differ from the US culture below.
	''' </summary>
	ReadOnly GR_Culture As System.Globalization.CultureInfo = CultureInfo.CreateSpecificCulture("el-GR")
	''' <summary>
	''' Culture names are case-insensitive, so "En-Us" resolves to the en-US culture, whose decimal
	''' separator is a period.
	''' </summary>
	ReadOnly US_Culture As System.Globalization.CultureInfo = CultureInfo.CreateSpecificCulture("En-Us")
	''' <summary>
	''' ReadOnly fixes only the reference: the DataSet's tables and rows can still be added, cleared
	''' or replaced while the form is alive.
	''' </summary>
	ReadOnly TMP_DataSet As New DataSet
	''' <summary>
	''' Class-level Dim makes this Private; it starts as False and, unlike the ReadOnly fields, can
	''' be reassigned at any time.
	''' </summary>
	Dim Copy_Headers_Enabled As Boolean = False

	''' <summary>
	''' Memo editor that keeps Enter as a newline inside the cell, which suits multi-line text such
	''' as the reason column the queries join with '\r\n'.
	''' </summary>
	ReadOnly Col_Grid_Memo As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit With {.AcceptsReturn = True}
	''' <summary>
	''' Check editor bound to string values rather than Booleans: "T" shows checked, "F" unchecked
	''' and, since AllowGrayed is on, "Pending" shows grayed, matching the 'T'/'F' text the query
	''' flag columns return.
	''' </summary>
	ReadOnly Grid_Image_Checkbox As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit With {.AllowGrayed = True,
																											.ValueChecked = "T",
																											.ValueUnchecked = "F",
																											.ValueGrayed = "Pending",
																											.Caption = "",
																											.GlyphAlignment = DevExpress.Utils.HorzAlignment.Near,
																											.ContentAlignment = DevExpress.Utils.HorzAlignment.Center}

	''' <summary>
	''' InitializeComponent must run before anything touches the designer controls, because it is
	''' the call that creates them.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' Marks the method as non-user code, so the debugger steps over it by default.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' disposing is True only for an explicit Dispose call, not from the finalizer, and
		' components can be Nothing, hence both checks before releasing it.
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		' Runs whether or not disposing is True, so the base form always gets to release its own
		' resources and child controls.
		MyBase.Dispose(disposing)
	End Sub

End Class
