' Prepares the order list form when it opens and fills its grid once it is visible. Load runs
' default setup, row filters and main view setup in that order. Shown then triggers the refresh
' button. Fr_Load_Defaults puts two lookup tables into TMP_DataSet: status codes for the filter
' editor, and per-record Edit/Delete/Change flags worked out from each record's status. It also
' sets the default date range. Every handler catches its own exceptions and reports them in a
' message box instead of passing them on.
Partial Public Class Paraggelies
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Paraggelies_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Lets pending window messages run before the setup calls start.
            System.Windows.Forms.Application.DoEvents()
            Call Fr_Load_Defaults()
            Call Fr_Load_Row_Filters()
            Call Fr_Arxikopoihsh_View_Main()
        Catch ex As Exception
            ' Any error from the three calls above ends the rest of the setup at that point.
            ' Fr_Load_Defaults catches its own errors, so a failure inside it still lets the next
            ' two calls run.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Paraggelies_EOPYY_Load).
Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub Paraggelies_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try
            System.Windows.Forms.Application.DoEvents()
            ' Shown fires after Load, so the grid is filled only once the filters and defaults
            ' above exist and the form is on screen.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Paraggelies_Shown).
Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub Fr_Load_Defaults()

        Try

            Me.RibbonControl1.ShowToolbarCustomizeItem = False
            ' Sets separate images for the checked, unchecked and grayed (undetermined) states.
            ' The item is then added to the grid's repository so columns can use it.
            Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgFlag1
            Grid_List.RepositoryItems.Add(Grid_Image_Checkbox)

            '------------ Load Katastaseis Tmologisis --------------------------------------

            Dim Qr_Typoi_Tmolog As String = "SELECT
					'0'						AS `Κωδ.`,
					'Ενεργές'               AS `Περιγραφή`
				UNION SELECT
					'1'						AS `Κωδ.`,
					'Ακυρωμένες'			AS `Περιγραφή`
				UNION SELECT
					'2'						AS `Κωδ.`,
					'Κλειδωμένες'			AS `Περιγραφή`
                UNION SELECT
					'3'						AS `Κωδ.`,
					'Δεν Τιμολογούνται'     AS `Περιγραφή`
"
            ' DataSet.Tables.Add throws on a duplicate table name, so any table left from an
            ' earlier call is removed first.
            If TMP_DataSet.Tables.Contains("Typoi_Katastasewn") Then
                TMP_DataSet.Tables.Remove("Typoi_Katastasewn")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(Qr_Typoi_Tmolog, "Typoi_Katastasewn"))

            REP_Typoi_Katastasewn.DisplayMember = "Περιγραφή"
            REP_Typoi_Katastasewn.ValueMember = "Κωδ."
            REP_Typoi_Katastasewn.DataSource = TMP_DataSet.Tables("Typoi_Katastasewn")
            REP_Typoi_Katastasewn.GetItems()
            ' Starts the filter on code "0", Active. The codes are strings, so the value is the
            ' string "0" to match ValueMember.
            CHK_Edit_Typoi_Katastasewn.EditValue = "0"

            '------------ Load Katastaseis Eggrafwn ----------------------------------------

            Dim Qr_Katastaseis_Eggrafwn = "SELECT
                    Pinakas.`Κωδ.`,
                    Pinakas.`Περιγραφή`,
                    Pinakas.`Κατάσταση`,
                    IF(Pinakas.`Κατάσταση` IN ('Ενεργή', 'Δεν Τιμολογείται'), 'True', 'False') AS `Edit`,
                    IF(Pinakas.`Κατάσταση` IN ('Ενεργή', 'Ακυρωμένη'), 'True', 'False') AS `Delete`,
                    IF(Pinakas.`Κατάσταση` IN ('Ενεργή', 'Ακυρωμένη', 'Δεν Τιμολογείται'), 'True', 'False') AS `Change`
                FROM

                    (SELECT
	                    p01	                                            AS `Κωδ.`,
	                    p02	                                            AS `Περιγραφή`,
	                    IF(p03=0 AND p05=0 AND p05_1 =0, 'Ενεργή',
		                    IF(p03=1, 'Ακυρωμένη',
			                    IF(p05=1, 'Κλειδωμένη',
		 		                    IF(p05_1=1, 'Δεν Τιμολογείται', ''
				                    )
			                    )	
		                    )  
	                    )                                               AS `Κατάσταση`
	
	                FROM [PEG_DB].a33) AS Pinakas"
            If TMP_DataSet.Tables.Contains("Dikaiwmata_Katastasewn") Then
                TMP_DataSet.Tables.Remove("Dikaiwmata_Katastasewn")
            End If
            ' Each record's status is tested in order: p03, then p05, then p05_1. For example,
            ' p03=1 with p05=1 gives Cancelled, not Locked, so Edit is False while Delete and
            ' Change are True. A Locked record gets False for all three. If no flag matches, the
            ' status is empty and every flag is False.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Qr_Katastaseis_Eggrafwn, "Dikaiwmata_Katastasewn"))

            '-------------------------------------------------------------------------------

            If Combo_Date_Apo.EditValue Is Nothing Then
                ' Fills the start date only when it is empty, so a value the user already chose is
                ' kept. The default is January 1 of the current year.
                Combo_Date_Apo.EditValue = New Date(DateTime.Now.Year, 1, 1)
            End If

            If Combo_Date_Ews.EditValue Is Nothing Then
                ' The end date defaults to the current moment, including the time of day.
                Combo_Date_Ews.EditValue = DateTime.Now
            End If

        Catch ex As Exception
            ' The error is shown here and not re-thrown, so Load still goes on to the row filter
            ' and view setup.
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults).
Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
