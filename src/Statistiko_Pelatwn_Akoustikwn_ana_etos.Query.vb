Imports System
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Threading.Thread
Imports System.Drawing.Printing
Imports System.Linq
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports Microsoft.Win32

Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraReports.Parameters
Imports DevExpress.DataAccess.Sql
Imports DevExpress.XtraSpreadsheet
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraLayout.Utils

Partial Public Class Statistiko_Pelatwn_Akoustikwn_ana_etos
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Rebuilds the six-year statistics table for the selected customers and date range and binds
    ''' it to Grid_List. Year1 to Year6 are concatenated into the SQL text when it is built, before
    ''' the date and customer placeholders are replaced.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()
        ' Each year column is split by YEAR(i01_kin2.p013), compared with the Year1..Year6
        ' strings, which are set in Fr_Arxikopoihsh_View_Main from the Ews date. That method must
        ' run first, or the columns use whatever years those fields already hold. The WHERE range
        ' is tested on a55.p01, a different column, so a row passes the range by one date and
        ' falls into a year by another. With an Ews date in 2024, for example, sums go to 2024
        ' down to 2019. In a SELECT, MySQL division by zero returns NULL. A year with zero Τεμάχια
        ' therefore shows empty ratio cells rather than failing the query.
        Try

            ' The rows form one MySQL statement joined by UNION. The derived rows read user
            ' variables such as @Temaxia1 and @Kostos_Pwlhthentwn_Actual1, which earlier branches
            ' assign. A variable must be set by a branch above the one that reads it. Moving a
            ' branch upward, renaming a variable or splitting the statement leaves later rows
            ' reading a value not set in this run.
            Dim theQuery As String = "SELECT
						'Τεμάχια'																																																																								AS `Περιγραφή Ανάλυσης`,	/* Ποσότητα Αξιακή (Ποσότητα * Συντελεστής Αξίας) */
						@Temaxia1:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year1 + "', IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0), 0))																						AS `Year1`,
						@Temaxia2:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year2 + "', IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0), 0))																						AS `Year2`,
						@Temaxia3:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year3 + "', IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0), 0))																						AS `Year3`,
						@Temaxia4:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year4 + "', IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0), 0))																						AS `Year4`,
						@Temaxia5:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year5 + "', IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0), 0))																						AS `Year5`,
						@Temaxia6:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year6 + "', IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0), 0))																						AS `Year6`

		            FROM [PEG_DB].a55
		        	LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
			        LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
					LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
		            LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
		        	WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i22.nr01 = 2


				UNION SELECT
						'Κόστος Πωληθέντων (Actual)'																																																																							AS `Περιγραφή Ανάλυσης`,	/* Τζίρος (με ΦΠΑ) (Καθαρό Ποσό + ΦΠΑ) */
						@Kostos_Pwlhthentwn_Actual1:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year1 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																			AS `Year1`,
						@Kostos_Pwlhthentwn_Actual2:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year2 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																			AS `Year2`,
						@Kostos_Pwlhthentwn_Actual3:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year3 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																			AS `Year3`,
						@Kostos_Pwlhthentwn_Actual4:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year4 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																			AS `Year4`,
						@Kostos_Pwlhthentwn_Actual5:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year5 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																			AS `Year5`,
						@Kostos_Pwlhthentwn_Actual6:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year6 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																			AS `Year6`

		            FROM [PEG_DB].a55
		        	LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
			        LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
					LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
		            LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
		        	WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i22.nr01 = 2


				UNION SELECT
						'Μέσος Όρος Αγοράς (Actual)'																																																																							AS `Περιγραφή Ανάλυσης`,	/* Κόστος Πωληθέντων (Actual) / Τεμάχια */
						@MO_Agoras_Actual1:= @Kostos_Pwlhthentwn_Actual1 / @Temaxia1																																															AS `Year1`,
						@MO_Agoras_Actual2:= @Kostos_Pwlhthentwn_Actual2 / @Temaxia2																																															AS `Year2`,
						@MO_Agoras_Actual3:= @Kostos_Pwlhthentwn_Actual3 / @Temaxia3																																															AS `Year3`,
						@MO_Agoras_Actual4:= @Kostos_Pwlhthentwn_Actual4 / @Temaxia4																																															AS `Year4`,
						@MO_Agoras_Actual5:= @Kostos_Pwlhthentwn_Actual5 / @Temaxia5																																															AS `Year5`,
						@MO_Agoras_Actual6:= @Kostos_Pwlhthentwn_Actual6 / @Temaxia6																																															AS `Year6`


				UNION SELECT
						'Μεικτός Τζίρος (Calculated)'																																																																							AS `Περιγραφή Ανάλυσης`,	/* Ποσότητα * Συντελεστής Ποσότητας Εξαγωγής * Τιμή Λιανικής Αποθήκης */
						@Meiktos_Tziros_Calculated1:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year1 + "', IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0) * IFNULL(i00.timh2, 0), 0))		AS `Year1`,
						@Meiktos_Tziros_Calculated2:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year2 + "', IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0) * IFNULL(i00.timh2, 0), 0))		AS `Year2`,
						@Meiktos_Tziros_Calculated3:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year3 + "', IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0) * IFNULL(i00.timh2, 0), 0))		AS `Year3`,
						@Meiktos_Tziros_Calculated4:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year4 + "', IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0) * IFNULL(i00.timh2, 0), 0))		AS `Year4`,
						@Meiktos_Tziros_Calculated5:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year5 + "', IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0) * IFNULL(i00.timh2, 0), 0))		AS `Year5`,
						@Meiktos_Tziros_Calculated6:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year6 + "', IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0) * IFNULL(i00.timh2, 0), 0))		AS `Year6`
		            FROM [PEG_DB].a55
		        	LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
			        LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
					LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
		            LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
		        	WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i22.nr01 = 2


				UNION SELECT
						'Μέσος Όρος Πώλησης (Calculated)'																																																																						AS `Περιγραφή Ανάλυσης`,	/* Μεικτός Τζίρος (Calculated) / Τεμάχια  */
						@MO_Pwlhshs_Calculated1:= @Meiktos_Tziros_Calculated1 / @Temaxia1																																														AS `Year1`,
						@MO_Pwlhshs_Calculated2:= @Meiktos_Tziros_Calculated2 / @Temaxia2																																														AS `Year2`,
						@MO_Pwlhshs_Calculated3:= @Meiktos_Tziros_Calculated3 / @Temaxia3																																														AS `Year3`,
						@MO_Pwlhshs_Calculated4:= @Meiktos_Tziros_Calculated4 / @Temaxia4																																														AS `Year4`,
						@MO_Pwlhshs_Calculated5:= @Meiktos_Tziros_Calculated5 / @Temaxia5																																														AS `Year5`,
						@MO_Pwlhshs_Calculated6:= @Meiktos_Tziros_Calculated6 / @Temaxia6																																														AS `Year6`


				UNION SELECT
						'Μέσο Κέρδος Ανά Ακουστικό'																																																																								AS `Περιγραφή Ανάλυσης`,	/* Μέσος Όρος Πώλησης (Calculated) - Μέσος Όρος Αγοράς (Actual) */
						@MO_Pwlhshs_Calculated1 - @MO_Agoras_Actual1																																																															AS `Year1`,
						@MO_Pwlhshs_Calculated2 - @MO_Agoras_Actual2																																																															AS `Year2`,
						@MO_Pwlhshs_Calculated3 - @MO_Agoras_Actual3																																																															AS `Year3`,
						@MO_Pwlhshs_Calculated4 - @MO_Agoras_Actual4																																																															AS `Year4`,
						@MO_Pwlhshs_Calculated5 - @MO_Agoras_Actual5																																																															AS `Year5`,
						@MO_Pwlhshs_Calculated6 - @MO_Agoras_Actual6																																																															AS `Year6`


				UNION SELECT
						'Μεικτό Κέρδος'																																																																											AS `Περιγραφή Ανάλυσης`,	/* Μεικτός Τζίρος (Calculated)  - Κόστος Πωληθέντων (Actual) */
						@Meikto_Kerdos1:= @Meiktos_Tziros_Calculated1 - @Kostos_Pwlhthentwn_Actual1																																															AS `Year1`,
						@Meikto_Kerdos2:= @Meiktos_Tziros_Calculated2 - @Kostos_Pwlhthentwn_Actual2																																															AS `Year2`,
						@Meikto_Kerdos3:= @Meiktos_Tziros_Calculated3 - @Kostos_Pwlhthentwn_Actual3																																															AS `Year3`,
						@Meikto_Kerdos4:= @Meiktos_Tziros_Calculated4 - @Kostos_Pwlhthentwn_Actual4																																															AS `Year4`,
						@Meikto_Kerdos5:= @Meiktos_Tziros_Calculated5 - @Kostos_Pwlhthentwn_Actual5																																															AS `Year5`,
						@Meikto_Kerdos6:= @Meiktos_Tziros_Calculated6 - @Kostos_Pwlhthentwn_Actual6																																															AS `Year6`


				UNION SELECT
						'Μεικτό Κέρδος %'																																																																										AS `Περιγραφή Ανάλυσης`,	/* Μεικτό Κέρδος / Μεικτός Τζίρος */
						@Meikto_Kerdos1 / @Meiktos_Tziros_Calculated1																																																															AS `Year1`,
						@Meikto_Kerdos2 / @Meiktos_Tziros_Calculated2																																																															AS `Year2`,
						@Meikto_Kerdos3 / @Meiktos_Tziros_Calculated3																																																															AS `Year3`,
						@Meikto_Kerdos4 / @Meiktos_Tziros_Calculated4																																																															AS `Year4`,
						@Meikto_Kerdos5 / @Meiktos_Tziros_Calculated5																																																															AS `Year5`,
						@Meikto_Kerdos6 / @Meiktos_Tziros_Calculated6																																																															AS `Year6`


				UNION SELECT
						'RIC'																																																																													AS `Περιγραφή Ανάλυσης`,	/* Ποσότητα RIC / Σύνολο Ποσότητας */
						@Pososto_RIC1:= SUM(IF(Style.p02 = 'RIC' AND YEAR(i01_kin2.p013) = '" + Year1 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia1																			AS `Year1`,
						@Pososto_RIC2:= SUM(IF(Style.p02 = 'RIC' AND YEAR(i01_kin2.p013) = '" + Year2 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia2																			AS `Year2`,
						@Pososto_RIC3:= SUM(IF(Style.p02 = 'RIC' AND YEAR(i01_kin2.p013) = '" + Year3 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia3																			AS `Year3`,
						@Pososto_RIC4:= SUM(IF(Style.p02 = 'RIC' AND YEAR(i01_kin2.p013) = '" + Year4 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia4																			AS `Year4`,
						@Pososto_RIC5:= SUM(IF(Style.p02 = 'RIC' AND YEAR(i01_kin2.p013) = '" + Year5 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia5																			AS `Year5`,
						@Pososto_RIC6:= SUM(IF(Style.p02 = 'RIC' AND YEAR(i01_kin2.p013) = '" + Year6 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia6																			AS `Year6`

		            FROM [PEG_DB].a55
		        	LEFT JOIN [PEG_DB].a01					ON a55.p03			= a01.nr01
			        LEFT JOIN [PEG_DB].i01_kin2				ON a55.nr01			= i01_kin2.p06
					LEFT JOIN [PEG_DB].i00					ON i01_kin2.p01     = i00.pno
		            LEFT JOIN [PEG_DB].i22					ON i00.p9902		= i22.nr01
					LEFT JOIN [PEG_DB].i39 AS `i39_Style`   ON i00.nr01			= i39_Style.i00   AND i39_Style.p07=3   AND i39_Style.p02 = 1
					LEFT JOIN [PEG_DB].i60 AS `Style`		ON i39_Style.p08	= Style.nr01
		        	WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i22.nr01 = 2


				UNION SELECT
						'BTE'																																																																													AS `Περιγραφή Ανάλυσης`,	/* Ποσότητα BTE / Σύνολο Ποσότητας */
						@Pososto_BTE1:= SUM(IF(Style.p02 = 'BTE' AND YEAR(i01_kin2.p013) = '" + Year1 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia1																			AS `Year1`,
						@Pososto_BTE2:= SUM(IF(Style.p02 = 'BTE' AND YEAR(i01_kin2.p013) = '" + Year2 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia2																			AS `Year2`,
						@Pososto_BTE3:= SUM(IF(Style.p02 = 'BTE' AND YEAR(i01_kin2.p013) = '" + Year3 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia3																			AS `Year3`,
						@Pososto_BTE4:= SUM(IF(Style.p02 = 'BTE' AND YEAR(i01_kin2.p013) = '" + Year4 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia4																			AS `Year4`,
						@Pososto_BTE5:= SUM(IF(Style.p02 = 'BTE' AND YEAR(i01_kin2.p013) = '" + Year5 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia5																			AS `Year5`,
						@Pososto_BTE6:= SUM(IF(Style.p02 = 'BTE' AND YEAR(i01_kin2.p013) = '" + Year6 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia6																			AS `Year6`

		            FROM [PEG_DB].a55
		        	LEFT JOIN [PEG_DB].a01					ON a55.p03			= a01.nr01
			        LEFT JOIN [PEG_DB].i01_kin2				ON a55.nr01			= i01_kin2.p06
					LEFT JOIN [PEG_DB].i00					ON i01_kin2.p01     = i00.pno
		            LEFT JOIN [PEG_DB].i22					ON i00.p9902		= i22.nr01
					LEFT JOIN [PEG_DB].i39 AS `i39_Style`   ON i00.nr01			= i39_Style.i00   AND i39_Style.p07=3   AND i39_Style.p02 = 1
					LEFT JOIN [PEG_DB].i60 AS `Style`		ON i39_Style.p08	= Style.nr01
		        	WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i22.nr01 = 2


				UNION SELECT
						'CUSTOM'																																																																												AS `Περιγραφή Ανάλυσης`,	/* Ποσότητα CUSTOM / Σύνολο Ποσότητας */
						@Pososto_CUSTOM1:= SUM(IF(Style.p02 = 'CUSTOM' AND YEAR(i01_kin2.p013) = '" + Year1 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia1																AS `Year1`,
						@Pososto_CUSTOM2:= SUM(IF(Style.p02 = 'CUSTOM' AND YEAR(i01_kin2.p013) = '" + Year2 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia2																AS `Year2`,
						@Pososto_CUSTOM3:= SUM(IF(Style.p02 = 'CUSTOM' AND YEAR(i01_kin2.p013) = '" + Year3 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia3																AS `Year3`,
						@Pososto_CUSTOM4:= SUM(IF(Style.p02 = 'CUSTOM' AND YEAR(i01_kin2.p013) = '" + Year4 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia4																AS `Year4`,
						@Pososto_CUSTOM5:= SUM(IF(Style.p02 = 'CUSTOM' AND YEAR(i01_kin2.p013) = '" + Year5 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia5																AS `Year5`,
						@Pososto_CUSTOM6:= SUM(IF(Style.p02 = 'CUSTOM' AND YEAR(i01_kin2.p013) = '" + Year6 + "', i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex, 0)) / @Temaxia6																AS `Year6`

		            FROM [PEG_DB].a55
		        	LEFT JOIN [PEG_DB].a01					ON a55.p03			= a01.nr01
			        LEFT JOIN [PEG_DB].i01_kin2				ON a55.nr01			= i01_kin2.p06
					LEFT JOIN [PEG_DB].i00					ON i01_kin2.p01     = i00.pno
		            LEFT JOIN [PEG_DB].i22					ON i00.p9902		= i22.nr01
					LEFT JOIN [PEG_DB].i39 AS `i39_Style`   ON i00.nr01			= i39_Style.i00   AND i39_Style.p07=3   AND i39_Style.p02 = 1
					LEFT JOIN [PEG_DB].i60 AS `Style`		ON i39_Style.p08	= Style.nr01
		        	WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i22.nr01 = 2


				UNION SELECT
						'Κόστος Κατασκευών CUSTOM (Total)'																																																																						AS `Περιγραφή Ανάλυσης`,	/* Τζίρος (με ΦΠΑ) (Καθαρό Ποσό + ΦΠΑ) MONO ΓΙΑ ΤΑ ΣΥΓΚΕΚΡΙΜΕΝΑ ΕΙΔΗ */
						@Kostos_Kataskeywn_CUSTOM1:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year1 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																AS `Year1`,
						@Kostos_Kataskeywn_CUSTOM2:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year2 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																AS `Year2`,
						@Kostos_Kataskeywn_CUSTOM3:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year3 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																AS `Year3`,
						@Kostos_Kataskeywn_CUSTOM4:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year4 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																AS `Year4`,
						@Kostos_Kataskeywn_CUSTOM5:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year5 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																AS `Year5`,
						@Kostos_Kataskeywn_CUSTOM6:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year6 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																AS `Year6`

		            FROM [PEG_DB].a55
		        	LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
			        LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
					LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
		            LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
				    WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i00.pno IN ('000250', '000251')


				UNION SELECT
						'Κόστος Κατασκευών BTE (Total)'																																																																							AS `Περιγραφή Ανάλυσης`,	/* Τζίρος (με ΦΠΑ) (Καθαρό Ποσό + ΦΠΑ) MONO ΓΙΑ ΤΑ ΣΥΓΚΕΚΡΙΜΕΝΑ ΕΙΔΗ */
						@Kostos_Kataskeywn_BTE1:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year1 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																				AS `Year1`,
						@Kostos_Kataskeywn_BTE2:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year2 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																				AS `Year2`,
						@Kostos_Kataskeywn_BTE3:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year3 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																				AS `Year3`,
						@Kostos_Kataskeywn_BTE4:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year4 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																				AS `Year4`,
						@Kostos_Kataskeywn_BTE5:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year5 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																				AS `Year5`,
						@Kostos_Kataskeywn_BTE6:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year6 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																				AS `Year6`

		            FROM [PEG_DB].a55
		        	LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
			        LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
					LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
		            LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
				    WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i00.pno IN ('005463', '000249')


				UNION SELECT
						'Κόστος Κατασκευών RIC (Total)'																																																																							AS `Περιγραφή Ανάλυσης`,	/* Τζίρος (με ΦΠΑ) (Καθαρό Ποσό + ΦΠΑ) MONO ΓΙΑ ΤΑ ΣΥΓΚΕΚΡΙΜΕΝΑ ΕΙΔΗ */
						@Kostos_Kataskeywn_RIC1:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year1 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																				AS `Year1`,
						@Kostos_Kataskeywn_RIC2:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year2 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																				AS `Year2`,
						@Kostos_Kataskeywn_RIC3:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year3 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																				AS `Year3`,
						@Kostos_Kataskeywn_RIC4:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year4 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																				AS `Year4`,
						@Kostos_Kataskeywn_RIC5:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year5 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																				AS `Year5`,
						@Kostos_Kataskeywn_RIC6:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year6 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																				AS `Year6`

		            FROM [PEG_DB].a55
		        	LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
			        LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
					LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
		            LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
				    WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i00.pno IN ('008473', '005462')


				UNION SELECT
						'Κόστος Επισκευών (Εργασία)'																																																																							AS `Περιγραφή Ανάλυσης`,	/* Τζίρος (με ΦΠΑ) (Καθαρό Ποσό + ΦΠΑ) MONO ΓΙΑ ΤΑ ΣΥΓΚΕΚΡΙΜΕΝΑ ΕΙΔΗ */
						@Kostos_Episkeywn_Ergasia1:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year1 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																		AS `Year1`,
						@Kostos_Episkeywn_Ergasia2:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year2 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																		AS `Year2`,
						@Kostos_Episkeywn_Ergasia3:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year3 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																		AS `Year3`,
						@Kostos_Episkeywn_Ergasia4:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year4 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																		AS `Year4`,
						@Kostos_Episkeywn_Ergasia5:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year5 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																		AS `Year5`,
						@Kostos_Episkeywn_Ergasia6:= SUM(IF(YEAR(i01_kin2.p013) = '" + Year6 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																		AS `Year6`

		            FROM [PEG_DB].a55
		        	LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
			        LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
					LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
		            LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
				    WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i22.nr01 = 9
					  AND i00.name NOT LIKE 'Technology Upgrade%'


				UNION SELECT
						'Κόστος Ανταλλακτικών (Total)'																																																																							AS `Περιγραφή Ανάλυσης`,	/* Τζίρος (με ΦΠΑ) (Καθαρό Ποσό + ΦΠΑ) MONO ΓΙΑ ΤΑ ΣΥΓΚΕΚΡΙΜΕΝΑ ΕΙΔΗ */
						@Kostos_Antallaktikwn_Total1:= (SELECT
								SUM(IF(YEAR(i01_kin2.p013) = '" + Year1 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))

							FROM [PEG_DB].a55
							LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
							LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
							LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
							LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
							WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
							  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
							  AND i22.nr01 = 3
							)
							- SUM(IF(YEAR(i01_kin2.p013) = '" + Year1 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0)) 																																							AS `Year1`,

						@Kostos_Antallaktikwn_Total2:= (SELECT
								SUM(IF(YEAR(i01_kin2.p013) = '" + Year2 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))

							FROM [PEG_DB].a55
							LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
							LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
							LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
							LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
							WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
							  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
							  AND i22.nr01 = 3
							)
							- SUM(IF(YEAR(i01_kin2.p013) = '" + Year2 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																																							AS `Year2`,

						@Kostos_Antallaktikwn_Total3:= (SELECT
								SUM(IF(YEAR(i01_kin2.p013) = '" + Year3 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))

							FROM [PEG_DB].a55
							LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
							LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
							LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
							LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
							WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
							  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
							  AND i22.nr01 = 3
							)
							- SUM(IF(YEAR(i01_kin2.p013) = '" + Year3 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																																							AS `Year3`,

						@Kostos_Antallaktikwn_Total4:= (SELECT
								SUM(IF(YEAR(i01_kin2.p013) = '" + Year4 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))

							FROM [PEG_DB].a55
							LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
							LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
							LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
							LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
							WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
							  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
							  AND i22.nr01 = 3
							)
							- SUM(IF(YEAR(i01_kin2.p013) = '" + Year4 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																																							AS `Year4`,

						@Kostos_Antallaktikwn_Total5:= (SELECT
								SUM(IF(YEAR(i01_kin2.p013) = '" + Year5 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))

							FROM [PEG_DB].a55
							LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
							LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
							LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
							LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
							WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
							  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
							  AND i22.nr01 = 3
							)
							- SUM(IF(YEAR(i01_kin2.p013) = '" + Year5 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																																							AS `Year5`,

						@Kostos_Antallaktikwn_Total6:= (SELECT
								SUM(IF(YEAR(i01_kin2.p013) = '" + Year6 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))

							FROM [PEG_DB].a55
							LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
							LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
							LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
							LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
							WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
							  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
							  AND i22.nr01 = 3
							)
							- SUM(IF(YEAR(i01_kin2.p013) = '" + Year6 + "', IFNULL(i01_kin2.koex, 0) + IFNULL(i01_kin2.fpaex, 0), 0))																																							AS `Year6`

					FROM [PEG_DB].a55
			        LEFT JOIN [PEG_DB].a01      ON a55.p03       = a01.nr01
				    LEFT JOIN [PEG_DB].i01_kin2 ON a55.nr01      = i01_kin2.p06
					LEFT JOIN [PEG_DB].i00      ON i01_kin2.p01  = i00.pno
					LEFT JOIN [PEG_DB].i22      ON i00.p9902     = i22.nr01
					LEFT JOIN [PEG_DB].i39		ON i00.nr01		 = i39.i00   AND i39.p07 = '17' AND i39.p02 = '13'
					LEFT JOIN [PEG_DB].i60		ON i39.p08		 = i60.nr01
			        WHERE (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')
					  AND a01.nr01 IN ([%%Kwdikoi_Pelatwn%%])
					  AND i22.nr01 = 3
					  AND i60.nr01 = 363


				UNION SELECT
						'Σύνολο Εργαστηρίου'																																																																									AS `Περιγραφή Ανάλυσης`,	/* Άθροισμα Κατασκευών Ακουστικών (CUSTOM + BTE + RIC) + Κόστος Ανταλλακτικών */
						@Synolo_Ergasthriou1:=
							IFNULL(@Kostos_Kataskeywn_CUSTOM1, 0) + IFNULL(@Kostos_Kataskeywn_BTE1, 0) + IFNULL(@Kostos_Kataskeywn_RIC1, 0) +
							IFNULL(@Kostos_Episkeywn_Ergasia1, 0) + IFNULL(@Kostos_Antallaktikwn_Total1, 0)																																																							AS `Year1`,
						@Synolo_Ergasthriou2:=
							IFNULL(@Kostos_Kataskeywn_CUSTOM2, 0) + IFNULL(@Kostos_Kataskeywn_BTE2, 0) + IFNULL(@Kostos_Kataskeywn_RIC2, 0) +
							IFNULL(@Kostos_Episkeywn_Ergasia2, 0) + IFNULL(@Kostos_Antallaktikwn_Total2, 0)																																																							AS `Year2`,
						@Synolo_Ergasthriou3:=
							IFNULL(@Kostos_Kataskeywn_CUSTOM3, 0) + IFNULL(@Kostos_Kataskeywn_BTE3, 0) + IFNULL(@Kostos_Kataskeywn_RIC3, 0) +
							IFNULL(@Kostos_Episkeywn_Ergasia3, 0) + IFNULL(@Kostos_Antallaktikwn_Total3, 0)																																																							AS `Year3`,
						@Synolo_Ergasthriou4:=
							IFNULL(@Kostos_Kataskeywn_CUSTOM4, 0) + IFNULL(@Kostos_Kataskeywn_BTE4, 0) + IFNULL(@Kostos_Kataskeywn_RIC4, 0) +
							IFNULL(@Kostos_Episkeywn_Ergasia4, 0) + IFNULL(@Kostos_Antallaktikwn_Total4, 0)																																																							AS `Year4`,
						@Synolo_Ergasthriou5:=
							IFNULL(@Kostos_Kataskeywn_CUSTOM5, 0) + IFNULL(@Kostos_Kataskeywn_BTE5, 0) + IFNULL(@Kostos_Kataskeywn_RIC5, 0) +
							IFNULL(@Kostos_Episkeywn_Ergasia5, 0) + IFNULL(@Kostos_Antallaktikwn_Total5, 0)																																																							AS `Year5`,
						@Synolo_Ergasthriou6:=
							IFNULL(@Kostos_Kataskeywn_CUSTOM6, 0) + IFNULL(@Kostos_Kataskeywn_BTE6, 0) + IFNULL(@Kostos_Kataskeywn_RIC6, 0) +
							IFNULL(@Kostos_Episkeywn_Ergasia6, 0) + IFNULL(@Kostos_Antallaktikwn_Total6, 0)																																																							AS `Year6`
						

				UNION SELECT
						'Ποσοστό Εργαστηρίου επί του Τζίρου Ακουστικών'																																																																							AS `Περιγραφή Ανάλυσης`,	/* Σύνολο Εργαστηρίου / Μεικτός Τζίρος (Calculated) */
						@Synolo_Ergasthriou1 / @Meiktos_Tziros_Calculated1																																																													AS `Year1`,
						@Synolo_Ergasthriou2 / @Meiktos_Tziros_Calculated2																																																													AS `Year2`,
						@Synolo_Ergasthriou3 / @Meiktos_Tziros_Calculated3																																																													AS `Year3`,
						@Synolo_Ergasthriou4 / @Meiktos_Tziros_Calculated4																																																													AS `Year4`,
						@Synolo_Ergasthriou5 / @Meiktos_Tziros_Calculated5																																																													AS `Year5`,
						@Synolo_Ergasthriou6 / @Meiktos_Tziros_Calculated6																																																													AS `Year6`"

            '/* Set the Date parameters before we run the Query */
            theQuery = theQuery.Replace("[%%HM_APO%%]", Convert.ToDateTime(Combo_Date_Apo.EditValue).ToString("yyyy/MM/dd"))
            ' String.Replace swaps every occurrence, which matters because each branch and each
            ' subquery carries its own copy of the placeholders. In a .NET custom format "/"
            ' stands for the current culture's date separator, so the text may use a dot or hyphen
            ' instead. MySQL accepts any punctuation as a date delimiter. An empty date editor
            ' converts to DateTime.MinValue. The end date is compared with <=, so the range
            ' includes it.
            theQuery = theQuery.Replace("[%%HM_EWS%%]", Convert.ToDateTime(Combo_Date_Ews.EditValue).ToString("yyyy/MM/dd"))

            ' The customer codes in Tag go into IN (...) exactly as stored, so they must already
            ' be a comma-separated list that is valid SQL. With no customers chosen, "''" keeps
            ' the list non-empty, since IN () is a syntax error. If Tag is Nothing, ToString
            ' throws and the Catch below reports it.
            theQuery = theQuery.Replace("[%%Kwdikoi_Pelatwn%%]", If(Popup_Pelates.Tag.ToString <> "", Popup_Pelates.Tag.ToString, "''"))

            ' DataTableCollection.Add throws when a table with the same name is already in the
            ' set, so the old View_Main is removed first. Removing it does not clear the grid,
            ' which keeps showing the old table until it is rebound below. If the query fails in
            ' between, the grid still shows the previous figures while the dataset holds no
            ' View_Main.
            If TMP_DataSet.Tables.Contains("View_Main") Then TMP_DataSet.Tables.Remove("View_Main")
            ' The statement yields 18 rows, one per branch. Each aggregate branch has no GROUP BY
            ' and returns one row even when nothing matches, and the branches without FROM return
            ' one row each. Their descriptions all differ, so UNION drops none of them. When
            ' nothing matches, SUM gives NULL, so those cells are empty, and the derived rows
            ' built from them are NULL too. Σύνολο Εργαστηρίου wraps each part in IFNULL, so that
            ' row shows 0 instead. The [PEG_DB] markers stay in the text passed to RETURN_TABLE,
            ' as in the lookup query of Fr_Load_Defaults.
            TMP_DataSet.Tables.Add(RETURN_TABLE(theQuery, "View_Main"))

            ' The grid must be bound to the new table object on each refresh, because the table it
            ' held was removed from the dataset above.
            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            ' Any failure in building, running or binding the query ends here, so the method never
            ' throws to its caller. The message adds the inner exception text when there is one.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Run_Refresh_Query)." + vbNewLine +
                            "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
