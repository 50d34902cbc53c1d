' When the form loads, five checked-list filters are filled from database queries and a default
' date range is set. Once the form is visible, a refresh is started. Each list is fed from a
' DataTable kept in TMP_DataSet, with the same column layout: a check flag, a padded code, a
' "(code) description" display text and a sort description. Everything in Fr_Load_Defaults must
' run before the refresh click in the Shown handler, because the Load event is raised before
' Shown.
Imports DevExpress.XtraEditors

Partial Public Class Kinhseis_Eidwn_Agores_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs once before the form is first displayed. Any exception from the defaults loader is
    ''' shown in a message box owned by this form, so loading never aborts the form.
    ''' </summary>
    Private Sub Kinhseis_Eidwn_Agores_Statistiko_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try

            ' Processes pending window messages before the database queries block the UI thread.
            System.Windows.Forms.Application.DoEvents()

            Fr_Load_Defaults()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Kinhseis_Eidwn_Agores_Statistiko_Load)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Kinhseis_Eidwn_Agores_Statistiko_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Lets the form finish painting before the refresh work starts.
            Application.DoEvents()

            ' Raises the refresh button's click so the initial results load automatically, using
            ' the lists and dates prepared during Load.
            BTN_Refresh.PerformClick()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Kinhseis_Eidwn_Agores_Statistiko_Shown)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Fr_Load_Defaults()
        Try

            ' Hides the ribbon's toolbar customisation entry.
            RibbonControl1.ShowToolbarCustomizeItem = False

            Dim SQL_String As String

            ' The first SELECT adds a fixed placeholder row with code '0' and a bracketed "none"
            ' caption. Its leading space in `Περιγραφή` makes it sort ahead of descriptions that
            ' begin with letters or digits. UNION, not UNION ALL, drops exact duplicate rows. LPAD
            ' pads nr01 to four characters with zeros, for example 7 becomes '0007' and shows as
            ' "(0007) name". MySQL's LPAD also truncates longer values, so 12345 becomes '1234'.
            SQL_String = "SELECT" & ControlChars.CrLf &
                        "					'T'											AS `Check_State`," & ControlChars.CrLf &
                        "					'0'											AS `Κωδικός`," & ControlChars.CrLf &
                        "					'(0000) [Χωρίς Προμηθευτή]'					AS `Περιγραφή Με Κωδικό`," & ControlChars.CrLf &
                        "					' [Χωρίς Προμηθευτή] '						AS `Περιγραφή`" & ControlChars.CrLf &
                        "				UNION SELECT" & ControlChars.CrLf &
                        "					'T'											AS `Check_State`," & ControlChars.CrLf &
                        "					LPAD(nr01, 4, 0)							AS `Κωδικός`," & ControlChars.CrLf &
                        "					CONCAT('(', LPAD(nr01, 4, 0), ') ', p19)	AS `Περιγραφή Με Κωδικό`," & ControlChars.CrLf &
                        "					p19											AS `Περιγραφή`" & ControlChars.CrLf &
                        "				FROM [PEG_DB].a00" & ControlChars.CrLf &
                        "				ORDER BY `Περιγραφή`"

            ' DataTableCollection.Add throws if a table with the same name already exists.
            ' Removing the old table first lets this loader run more than once.
            If TMP_DataSet.Tables.Contains("Promhtheytes") Then TMP_DataSet.Tables.Remove("Promhtheytes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Promhtheytes"))

            ' The display, value and check columns are assigned before DataSource, so the list
            ' binds to the intended columns from the start. Every row carries the same 'T' value
            ' in the check column.
            CHK_LB_Promhtheytes.DisplayMember = "Περιγραφή Με Κωδικό"
            CHK_LB_Promhtheytes.ValueMember = "Κωδικός"
            CHK_LB_Promhtheytes.CheckMember = "Check_State"
            CHK_LB_Promhtheytes.DataSource = TMP_DataSet.Tables("Promhtheytes")

            ' Called only after the new table is bound, so it works against the rows just loaded.
            Get_Checked_Promhtheytes()


            ' Same pattern as the previous list, but built from i49 using p01 for the code and p02
            ' for the text. The placeholder keeps the four-zero code width.
            SQL_String = "SELECT" & ControlChars.CrLf &
                        "					'T'										AS `Check_State`," & ControlChars.CrLf &
                        "					'0'										AS `Κωδικός`," & ControlChars.CrLf &
                        "					'(0000) [Χωρίς Κατασκευαστή]'			AS `Περιγραφή Με Κωδικό`," & ControlChars.CrLf &
                        "					' [Χωρίς Κατασκευαστή]'					AS `Περιγραφή`" & ControlChars.CrLf &
                        "				UNION SELECT" & ControlChars.CrLf &
                        "					'T'										AS `Check_State`," & ControlChars.CrLf &
                        "					LPAD(p01, 4, 0)							AS `Κωδικός`," & ControlChars.CrLf &
                        "					CONCAT('(', LPAD(p01, 4, 0), ') ', p02)	AS `Περιγραφή Με Κωδικό`," & ControlChars.CrLf &
                        "					p02										AS `Περιγραφή`" & ControlChars.CrLf &
                        "				FROM [PEG_DB].i49" & ControlChars.CrLf &
                        "				ORDER BY `Περιγραφή`"

            ' Same replace-then-add step, keyed by this list's table name.
            If TMP_DataSet.Tables.Contains("Kataskeyastes") Then TMP_DataSet.Tables.Remove("Kataskeyastes")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Kataskeyastes"))

            CHK_LB_Kataskeyastes.DisplayMember = "Περιγραφή Με Κωδικό"
            CHK_LB_Kataskeyastes.ValueMember = "Κωδικός"
            CHK_LB_Kataskeyastes.CheckMember = "Check_State"
            CHK_LB_Kataskeyastes.DataSource = TMP_DataSet.Tables("Kataskeyastes")

            Get_Checked_Kataskeyastes()

            ' Codes here are padded to eleven characters, for example 42 becomes '00000000042'.
            ' The placeholder's eleven zeros match that width.
            SQL_String = "SELECT" & ControlChars.CrLf &
                        "					'T'											AS `Check_State`," & ControlChars.CrLf &
                        "					'0'											AS `Κωδικός`," & ControlChars.CrLf &
                        "					'(00000000000) [Χωρίς Τύπο Είδους]'			AS `Περιγραφή Με Κωδικό`," & ControlChars.CrLf &
                        "					' [Χωρίς Τύπο Είδους]'						AS `Περιγραφή`" & ControlChars.CrLf &
                        "				UNION SELECT" & ControlChars.CrLf &
                        "					'T'											AS `Check_State`," & ControlChars.CrLf &
                        "					LPAD(p01, 11, 0)							AS `Κωδικός`," & ControlChars.CrLf &
                        "					CONCAT('(', LPAD(p01, 11, 0), ') ', p02)	AS `Περιγραφή Με Κωδικό`," & ControlChars.CrLf &
                        "					p02											AS `Περιγραφή`" & ControlChars.CrLf &
                        "				FROM [PEG_DB].i10" & ControlChars.CrLf &
                        "				ORDER BY `Περιγραφή`"

            ' Replaces any earlier copy of this table before adding the new result.
            If TMP_DataSet.Tables.Contains("Typoi_Eidwn") Then TMP_DataSet.Tables.Remove("Typoi_Eidwn")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Typoi_Eidwn"))

            CHK_LB_Typoi_Eidwn.DisplayMember = "Περιγραφή Με Κωδικό"
            CHK_LB_Typoi_Eidwn.ValueMember = "Κωδικός"
            CHK_LB_Typoi_Eidwn.CheckMember = "Check_State"
            CHK_LB_Typoi_Eidwn.DataSource = TMP_DataSet.Tables("Typoi_Eidwn")

            Get_Checked_Typoi_Eidwn()


            ' Built from i21 with nr01 and p00, again with a four-character code and a placeholder
            ' row.
            SQL_String = "SELECT" & ControlChars.CrLf &
                        "					'T'											AS `Check_State`," & ControlChars.CrLf &
                        "					'0'											AS `Κωδικός`," & ControlChars.CrLf &
                        "					'(0000) [Χωρίς Ομάδα]'						AS `Περιγραφή Με Κωδικό`," & ControlChars.CrLf &
                        "					' [Χωρίς Ομάδα]'							AS `Περιγραφή`" & ControlChars.CrLf &
                        "				UNION SELECT" & ControlChars.CrLf &
                        "					'T'											AS `Check_State`," & ControlChars.CrLf &
                        "					LPAD(nr01, 4, 0)							AS `Κωδικός`," & ControlChars.CrLf &
                        "					CONCAT('(', LPAD(nr01, 4, 0), ') ', p00)	AS `Περιγραφή Με Κωδικό`," & ControlChars.CrLf &
                        "					p00											AS `Περιγραφή`" & ControlChars.CrLf &
                        "				FROM [PEG_DB].i21" & ControlChars.CrLf &
                        "				ORDER BY `Περιγραφή`"

            ' Replaces any earlier copy of this table before adding the new result.
            If TMP_DataSet.Tables.Contains("Omades") Then TMP_DataSet.Tables.Remove("Omades")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Omades"))

            CHK_LB_Omades.DisplayMember = "Περιγραφή Με Κωδικό"
            CHK_LB_Omades.ValueMember = "Κωδικός"
            CHK_LB_Omades.CheckMember = "Check_State"
            CHK_LB_Omades.DataSource = TMP_DataSet.Tables("Omades")

            Get_Checked_Omades()


            ' This list has no placeholder row, so only stored records appear. Rows are sorted by
            ' tit_line1, while the visible text uses p02, so the on-screen order follows tit_line1
            ' rather than the displayed names.
            SQL_String = "SELECT" & ControlChars.CrLf &
                        "					'T'											AS `Check_State`," & ControlChars.CrLf &
                        "					LPAD(p01, 4, 0)								AS `Κωδικός`," & ControlChars.CrLf &
                        "					CONCAT('(', LPAD(p01, 4, 0), ') ', p02)		AS `Περιγραφή Με Κωδικό`," & ControlChars.CrLf &
                        "					tit_line1									AS `Περιγραφή`" & ControlChars.CrLf &
                        "				FROM [PEG_DB].t07" & ControlChars.CrLf &
                        "				ORDER BY `Περιγραφή`"

            ' Replaces any earlier copy of this table before adding the new result.
            If TMP_DataSet.Tables.Contains("Katasthmata") Then TMP_DataSet.Tables.Remove("Katasthmata")
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Katasthmata"))

            CHK_LB_Katasthmata.DisplayMember = "Περιγραφή Με Κωδικό"
            CHK_LB_Katasthmata.ValueMember = "Κωδικός"
            CHK_LB_Katasthmata.CheckMember = "Check_State"
            CHK_LB_Katasthmata.DataSource = TMP_DataSet.Tables("Katasthmata")

            ' Runs last among the list steps, after all five tables are bound.
            Get_Checked_Katasthmata()

            ' Fills the dates only when they are empty, so values already chosen survive a reload.
            ' The start defaults to 1 January of the current year and the end to the current
            ' moment, including the time of day.
            If Combo_Date_Apo.EditValue Is Nothing Then Combo_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            If Combo_Date_Ews.EditValue Is Nothing Then Combo_Date_Ews.EditValue = Date.Now

        Catch ex As Exception
            ' Any failure in the queries or bindings stops the remaining steps and is reported
            ' here. Lists filled before the failure stay bound.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & ControlChars.CrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
