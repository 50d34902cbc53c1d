' Loads a customer balance list from the database into the form's grid and offers a layout reset,
' search and filter toggles, and export to XLSX, DOCX and PDF. Fr_Run_Refresh_Query builds one
' grouped SQL statement from the form's spin editors and check boxes and fills in its
' placeholders. It then swaps the result into TMP_DataSet as the View_Main table, adds two
' computed flag columns and sizes the per-row send-result arrays to the loaded rows. The export
' handlers work on the currently bound grid and stop early when nothing is bound. Most handlers
' catch their own exceptions and either show a message or ignore them.
Imports System.Globalization
Imports DevExpress.Export
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSplashScreen
Imports Microsoft.Win32.TaskScheduler
Imports MySqlBackup
Imports DevExpress.Office
Imports DevExpress.XtraPrinting

Partial Public Class Ypoloipa_pelatwn
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds and runs the balance query and rebinds the grid. Any exception ends the method with
    ''' an error message, and the grid keeps whatever data source it already had.
    ''' </summary>
    Private Sub Fr_Run_Refresh_Query()
        ' The WHERE and HAVING parts come from the form. Unless CHK_Mh_Energoi_Pelates is checked,
        ' only rows with a01.p0400 false are kept; the Ενεργός column shows 'T' for these. Each
        ' group's total must lie between the two balance spin values, inclusive, and unless
        ' CHK_Mhdeniko_ypoloipo is checked a zero total is left out. Rows are sorted by total,
        ' descending, then by code. The accounting email and phone columns read the a01 column
        ' named in List_Apostoles_Euresh_Stoixeiwn_ERP(0) and (1), or an empty literal when that
        ' entry is empty.
        Try
            ' Each group is one t01.p01. Its total is the sum of p03 minus p04, so charges less
            ' credits, and that total is split into four ageing periods by the charge date p02.
            ' Credits are applied to the oldest charges first. Period 4 is the charges older than
            ' PER3 days less all credits, floored at zero. Any leftover credit, a negative
            ' remainder, is carried into the PER3–PER2 window and then into PER2–PER1. Period 1 is
            ' the charges newer than PER1 plus any credit still left, and it is the only period
            ' that is not floored at zero. Χρέωση and Πίστωση show the latest charge or credit as
            ' "amount€ // days since // dd/mm/yyyy".
            Dim qr = "SELECT
                IF(a01.p0400, 'F', 'T')                                                                    AS 'Ενεργός',                
                a01.nr01                                                                                   AS 'Κωδ.',
                a01.p20                                                                                    AS 'ΑΦΜ',
                a01.p19                                                                                    AS 'Επωνυμία',
                CONCAT(a01.p8, IF(a01.p8 <> '' AND a01.p9 <> '', ' / ', ''), a01.p9)                       AS 'Τηλέφωνα Επικοινωνίας',                 
                SUM(IFNULL(t01.p03-t01.p04,0))                                                             AS 'Σύνολο',

        	    IFNULL((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER1%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER2%%]))) && (p02<(select adddate(current_date,- [%%PER1%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER3%%]))) && (p02<(select adddate(current_date,- [%%PER2%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04))>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER3%%]))) && (p02<(select adddate(current_date,- [%%PER2%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)))>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER2%%]))) && (p02<(select adddate(current_date,- [%%PER1%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER3%%]))) && (p02<(select adddate(current_date,- [%%PER2%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04))>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER3%%]))) && (p02<(select adddate(current_date,- [%%PER2%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)))), 0) AS 'Περίοδος 1',
                IFNULL(if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER2%%]))) && (p02<(select adddate(current_date,- [%%PER1%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER3%%]))) && (p02<(select adddate(current_date,- [%%PER2%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04))>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER3%%]))) && (p02<(select adddate(current_date,- [%%PER2%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)))<=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER2%%]))) && (p02<(select adddate(current_date,- [%%PER1%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER3%%]))) && (p02<(select adddate(current_date,- [%%PER2%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04))>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER3%%]))) && (p02<(select adddate(current_date,- [%%PER2%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)))), 0) AS 'Περίοδος 2',
                IFNULL(if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER3%%]))) && (p02<(select adddate(current_date,- [%%PER2%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04))<=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02>=(select adddate(current_date,- [%%PER3%%]))) && (p02<(select adddate(current_date,- [%%PER2%%]))))+if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)>=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04))), 0)  AS 'Περίοδος 3',
                IFNULL(if((select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)<=0,0,(select ifnull(sum(t01.p03),0) from t01 where (p01=t00.p01) && (p02<(select adddate(current_date,- [%%PER3%%])))) -  sum(t01.p04)), 0)  AS 'Περίοδος 4',

                a01.p27		                                                                               AS 'Ποσό',
				a14.p012                                                                                   AS 'Ημέρες',
				a14.p01		                                                                               AS 'Τρόπος Είσπραξης',

                (SELECT CONCAT(p03, '€ // ', DATEDIFF(CURRENT_DATE, p02), ' Days // ', DATE_FORMAT(p02, '%d/%m/%Y')) FROM t01 WHERE p01= a01.p21 AND p03 > 0 ORDER BY p02 DESC LIMIT 1) AS 'Χρέωση',
                (SELECT CONCAT(p04, '€ // ', DATEDIFF(CURRENT_DATE, p02), ' Days // ', DATE_FORMAT(p02, '%d/%m/%Y')) FROM t01 WHERE p01= a01.p21 AND p04 > 0 ORDER BY p02 DESC LIMIT 1) AS 'Πίστωση',

                'F'                                                                                                                             AS 'Send Email', 
" & If(List_Apostoles_Euresh_Stoixeiwn_ERP(0).ToString <> "", " a01." & List_Apostoles_Euresh_Stoixeiwn_ERP(0).ToString, "''") & "  AS 'Email Λογιστηρίου', 
                'Pending'                                                                                                                       AS 'Email Result', 
                ''                                                                                                                              AS 'Email Result Time', 
" & If(List_Apostoles_Euresh_Stoixeiwn_ERP(1).ToString <> "", " a01." & List_Apostoles_Euresh_Stoixeiwn_ERP(1).ToString, "''") & "  AS 'Τηλέφωνο Λογιστηρίου',
                'F'                                                                                                                             AS 'Send SMS',
                CONCAT('Το υπόλοιπο σας είναι', IFNULL(SUM(t01.p03) - SUM(t01.p04), 0)     )                                                    AS 'Μήνυμα SMS', 
                'Pending'                                                                                                                       AS 'SMS Result',
                ''                                                                                                                              AS 'SMS Result Time'

            FROM [PEG_DB].a01
            LEFT JOIN t01 ON a01.p21=t01.p01
            LEFT JOIN t00 ON t01.p01=t00.p01
            LEFT JOIN a14 ON a01.p02 = a14.nr01 
" & If(Not CHK_Mh_Energoi_Pelates.Checked, " WHERE a01.p0400 = False", "") & "

            GROUP BY t01.p01
            HAVING (SUM(IFNULL(t01.p03-t01.p04,0)) >= [%%YP_APO%%])
               AND (SUM(IFNULL(t01.p03-t01.p04,0)) <= [%%YP_EWS%%])
" & If(Not CHK_Mhdeniko_ypoloipo.Checked, "   AND (SUM(IFNULL(t01.p03-t01.p04,0))<>0)", "") & "ORDER BY `Σύνολο` DESC, `Κωδ.`"

            ' The period limits are day counts subtracted from today inside the SQL. Example with
            ' 30/60/90 and credits of 170: 100 older than 90 days gives Period 4 = max(0, 100−170)
            ' = 0, leaving −70. Then 50 at 60–90 gives Period 3 = 0, leaving −20. Then 40 at 30–60
            ' gives Period 2 = 20. Then 20 newer than 30 gives Period 1 = 20. The total, 210−170 =
            ' 40, equals 20+20.
            qr = qr.Replace("[%%PER1%%]", Spin_Num1.EditValue.ToString)
            qr = qr.Replace("[%%PER2%%]", Spin_Num2.EditValue.ToString)
            qr = qr.Replace("[%%PER3%%]", Spin_Num3.EditValue.ToString)

            ' The balance bounds enter the SQL as literals with two decimals, so 1234.5 becomes
            ' 1234.50. They are formatted through US_Culture, not the current culture, so the
            ' decimal separator does not follow the machine's regional settings. CDbl throws on an
            ' empty or non-numeric value, which ends the method in the catch.
            qr = qr.Replace("[%%YP_APO%%]", CDbl(Spin_Ypol_Apo.EditValue).ToString("F2", US_Culture.NumberFormat))
            qr = qr.Replace("[%%YP_EWS%%]", CDbl(Spin_Ypol_Ews.EditValue).ToString("F2", US_Culture.NumberFormat))

            ' Tables.Add throws on a duplicate table name, so the previous result is removed
            ' first.
            If TMP_DataSet.Tables.Contains("View_Main") Then
                TMP_DataSet.Tables.Remove("View_Main")
            End If

            ' The finished SQL and the table name go to RETURN_TABLE, and the lines below look the
            ' returned table up by the name View_Main.
            TMP_DataSet.Tables.Add(RETURN_TABLE(qr, "View_Main"))

            ' The send buttons read per row whether a balance is owed (Υπόλοιπο) and whether it is over the
            ' credit limit amount (Υπέρβαση Πίστωσης), and keep each row's send results in the arrays parallel
            ' to Kwd_Pelath_Array, so both are set up from the loaded rows.
            With TMP_DataSet.Tables("View_Main")
                ' A total of exactly 0 gives 'F', and so does a negative total, which means a
                ' credit.
                .Columns.Add("Υπόλοιπο", GetType(String), "IIF([Σύνολο] > 0, 'T', 'F')")
                ' With Ποσό 500 and a total of 620 the flag is 'T'. An empty or zero Ποσό gives
                ' 'F' whatever the total. Both columns are DataColumn expressions, so the table
                ' works them out from the row values rather than storing them.
                .Columns.Add("Υπέρβαση Πίστωσης", GetType(String), "IIF(ISNULL([Ποσό], 0) > 0 AND [Σύνολο] > ISNULL([Ποσό], 0), 'T', 'F')")
                ' Codes are taken in the table's row order, not in the grid's sorted or filtered
                ' order, so index i of Kwd_Pelath_Array matches row i of View_Main. A DBNull or
                ' non-integer code makes CInt throw into the catch before the grid is rebound.
                Kwd_Pelath_Array = .Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("Κωδ."))).ToArray()
            End With
            ' ReDim without Preserve discards every earlier send result. With zero rows the upper
            ' bound is −1, so both arrays come out empty, with one slot per entry of
            ' Kwd_Pelath_Array otherwise.
            ReDim Mail_Result_Array(Kwd_Pelath_Array.Length - 1)
            ReDim SMS_Result_Array(Kwd_Pelath_Array.Length - 1)

            Grid_List.DataSource = TMP_DataSet.Tables("View_Main")

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Run_Refresh_Query).
Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    ''' <summary>
    ''' Discards the saved layouts, sets the main view up again and reloads the data, all behind the
    ''' wait form.
    ''' </summary>
    Private Sub BTN_Restore_Layout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Restore_Layout.ItemClick
        Try

            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If

            SplashScreenManager1.SetWaitFormDescription("Επαναφορά Layout σε εξέλιξη...")

            ' DoEvents lets the wait form paint its new description before the work below keeps
            ' the UI thread busy.
            Application.DoEvents()

            ' Unchecking these raises their CheckedChanged handlers, which clear the find text and
            ' the column filters, so no search or filter survives the reset.
            Chk_Show_Find.Checked = False
            Chk_Show_Row_Filters.Checked = False

            ' Each view in the collection is cast to BandedGridView, and a view of another type
            ' throws into the catch. Saved layouts are deleted by form name and view name.
            For Each View As BandedGridView In Grid_List.ViewCollection : Delete_Grid_Layout(Me.Name, View.Name) : Next

            Fr_Arxikopoihsh_View_Main()

            ' PerformClick goes through the refresh button's own handler, so the reload follows
            ' the same path as a user click.
            BTN_Refresh.PerformClick()

        Catch ex As Exception
            ' The wait form is closed before the message box so the message is not hidden behind
            ' it. The Finally block then finds it already closed.
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Restore_Layout_ItemClick).
Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows the find panel permanently together with the Find_Type selector, or hides both.
    ''' </summary>
    Private Sub Chk_Show_Find_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Find.CheckedChanged
        Try
            Select Case Chk_Show_Find.Checked
                Case True
                    GV_List.OptionsFind.AlwaysVisible = True
                    Find_Type.Visibility = BarItemVisibility.Always
                Case False
                    ' The find text is cleared before the panel is hidden, so a hidden panel
                    ' leaves no search highlighting or filtering active.
                    GV_List.FindFilterText = ""
                    GV_List.OptionsFind.AlwaysVisible = False
                    Find_Type.Visibility = BarItemVisibility.Never
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Find_CheckedChanged).
Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the find panel between highlighting matches ("1") and showing only matching rows
    ''' ("2"). Any other value leaves the behaviour unchanged.
    ''' </summary>
    Private Sub Find_Type_EditValueChanged(sender As Object, e As EventArgs) Handles Find_Type.EditValueChanged
        Select Case Find_Type.EditValue.ToString
            Case "1"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Highlight
            Case "2"
                GV_List.OptionsFind.Behavior = FindPanelBehavior.Filter
        End Select
    End Sub

    ''' <summary>
    ''' Turns the auto filter row and column filtering on or off together.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged
        Try
            Select Case Chk_Show_Row_Filters.Checked
                Case True
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True
                Case False
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' Filters already applied would stay in force after the row is hidden, so they
                    ' are removed here.
                    GV_List.ClearColumnsFilter()
            End Select
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged).
Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid control to an .xlsx file the user picks, then offers to open it.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_XLSX.ItemClick
        Try
            ' Only the binding is checked, so a bound but empty table still goes on to export.
            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The MessageControl is shown only when the grid has more than one view. Its RDG_Value
            ' decides the export mode either way, so with a single view the mode comes from the
            ' control's initial value.
            Dim MControl As New MessageControl
            If Grid_List.Views.Count > 1 Then
                Dim userLookAndFeel As New UserLookAndFeel(Me)
                userLookAndFeel.SetSkinStyle(SkinStyle.Bezier)

                If XtraDialog.Show(userLookAndFeel, MControl, "Εντοπίστηκαν Θυγατρικές Λίστες", MessageBoxButtons.OKCancel) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If

            Dim saveFileDialog As New XtraSaveFileDialog()
            saveFileDialog.Filter = "Excel Documents (.xlsx)|*.xlsx"
            saveFileDialog.Title = "Αποθήκευση Αρχείου"
            saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            With saveFileDialog
                If .ShowDialog() = DialogResult.OK Then

                    Dim options As New XlsxExportOptions With {
.SheetName = "Δεδομένα Λίστας"
}
                    ' ExportSettings.DefaultExportType is a global DevExpress setting, so the mode
                    ' set here stays in force for later exports anywhere in the application. "1"
                    ' selects a data-aware export and any other value selects WYSIWYG.
                    If MControl.RDG_Value = "1" Then
                        ExportSettings.DefaultExportType = ExportType.DataAware
                    Else
                        ExportSettings.DefaultExportType = ExportType.WYSIWYG
                    End If

                    Grid_List.ExportToXlsx(.FileName, options)

                    ' The file is offered for opening only when it exists after the export. It
                    ' then opens in the program associated with its extension.
                    If Check_File_Exists(.FileName) Then
                        If XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Process.Start("""" & .FileName & """")
                        End If
                    End If
                End If
            End With

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the main view to one .docx file, keeping the grid's row heights, then offers to open
    ''' it.
    ''' </summary>
    Private Sub BTN_Export_DOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_DOCX.ItemClick
        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim saveFileDialog As New XtraSaveFileDialog()
            saveFileDialog.Filter = "Word Documents (.docx)|*.docx"
            saveFileDialog.Title = "Αποθήκευση Αρχείου"
            saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            With saveFileDialog
                If .ShowDialog() = DialogResult.OK Then

                    Dim docxOptions As New DocxExportOptions() With {
    .ExportMode = DocxExportMode.SingleFile,
    .KeepRowHeight = True
}

                    ' Unlike the XLSX export, this one works on the view GV_List rather than on
                    ' the grid control, and asks no export-mode question.
                    GV_List.ExportToDocx(.FileName, docxOptions)

                    If Check_File_Exists(.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Process.Start("""" & .FileName & """")
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the main view to PDF with default options. It uses the same empty-binding check and
    ''' open prompt as the other exports.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick
        Try

            If GV_List.DataSource Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim saveFileDialog As New XtraSaveFileDialog()
            saveFileDialog.Filter = "PDF Documents (.pdf)|*.pdf"
            saveFileDialog.Title = "Αποθήκευση Αρχείου"
            saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            With saveFileDialog
                If .ShowDialog() = DialogResult.OK Then

                    GV_List.ExportToPdf(.FileName)

                    If Check_File_Exists(.FileName) Then
                        If XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων.
Θέλετε να ανοίξετε το αρχείο ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Process.Start("""" & .FileName & """")
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbCrLf & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' When the customization menu opens over the Quick Access Toolbar, the item whose caption
    ''' equals the localized "Customize Quick Access Toolbar" text is hidden and every other item is
    ''' set visible. The comparison uses BarLocalizer's active string, so the match works in
    ''' whatever UI language is loaded. Exceptions are ignored so the menu still opens.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu
        Try

            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QATBar Then
                For Each Item As BarItemLink In e.CustomizationMenu.ItemLinks
                    Item.Visible = Item.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.CustomizeQuickAccessToolbar)
                Next
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' In the band customization form, a band header takes the band's own header back color when
    ''' one is set. AllowColoring lets that color be applied when the header is drawn. Bands without
    ''' a color keep the default drawing, and any exception is ignored so painting carries on.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
