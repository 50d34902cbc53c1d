' Fills the filter lists and date range of a sales statistics form, then triggers its first
' refresh. On Load, five checked list boxes (customers, manufacturers, item types, groups, stores)
' are each filled from a query into a named table of TMP_DataSet, with every row starting checked.
' Each list's Get_Checked_ method is called right after its data source is bound. On Shown, the
' refresh button is clicked in code, so results are built once the lists and dates are in place.
' Every handler catches any exception and shows its message and inner exception in a message box.
Imports DevExpress.XtraEditors

Partial Public Class Kinhseis_Eidwn_Pwlhseis_Statistiko
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Load runs before Shown, so the lists and default dates exist before the refresh click that
    ''' Shown makes.
    ''' </summary>
    Private Sub Kinhseis_Eidwn_Pwlhseis_Statistiko_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoEvents processes pending window messages before the queries start.
            Application.DoEvents()

            Fr_Load_Defaults()
        Catch ex As Exception
            ' Passing Me makes the form the owner of the message box.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Kinhseis_Eidwn_Pwlhseis_Statistiko_Load)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(IsNothing(ex.InnerException), "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Kinhseis_Eidwn_Pwlhseis_Statistiko_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Application.DoEvents()

            ' PerformClick raises the button's Click handler as if the user had clicked it.
            Me.BTN_Refresh.PerformClick()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Kinhseis_Eidwn_Pwlhseis_Statistiko_Shown)." & vbNewLine &
                               "Σφάλμα: " & ex.Message & " " & If(IsNothing(ex.InnerException), "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Fr_Load_Defaults()
        Try
            Me.RibbonControl1.ShowToolbarCustomizeItem = False

            ' The first SELECT adds a placeholder row with code '0' for records without a
            ' customer. The UNION joins it to the real customers, whose codes are zero-padded to 4
            ' digits: nr01 = 7 gives code '0007' and display text '(0007) name'. UNION also drops
            ' duplicate rows. The whole result is sorted by description.
            Dim SQL_String As String = "SELECT
					'T'											AS `Check_State`,
					'0'											AS `Κωδικός`,
					'(0000) [Χωρίς Πελάτη]'					AS `Περιγραφή Με Κωδικό`,
					' [Χωρίς Πελάτη] '						AS `Περιγραφή`
				UNION SELECT
					'T'											AS `Check_State`,
					LPAD(nr01, 4, 0)							AS `Κωδικός`,
					CONCAT('(', LPAD(nr01, 4, 0), ') ', p19)	AS `Περιγραφή Με Κωδικό`,
					p19											AS `Περιγραφή`
				FROM [PEG_DB].a01
				ORDER BY `Περιγραφή`"

            ' An existing table with the same name is removed first, because Tables.Add throws on
            ' a duplicate table name when the defaults are loaded again.
            If Me.TMP_DataSet.Tables.Contains("Pelates") Then
                Me.TMP_DataSet.Tables.Remove("Pelates")
            End If
            Me.TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Pelates"))

            Me.CHK_LB_Pelates.DisplayMember = "Περιγραφή Με Κωδικό"
            Me.CHK_LB_Pelates.ValueMember = "Κωδικός"

            ' Every row carries 'T' in Check_State, so all items start checked.
            Me.CHK_LB_Pelates.CheckMember = "Check_State"
            ' Display, value and check members are set before DataSource, so the first binding
            ' already uses them.
            Me.CHK_LB_Pelates.DataSource = Me.TMP_DataSet.Tables("Pelates")
            Call Get_Checked_Pelates()


            SQL_String = "SELECT
					'T'										AS `Check_State`,
					'0'										AS `Κωδικός`,
					'(0000) [Χωρίς Κατασκευαστή]'			AS `Περιγραφή Με Κωδικό`,
					' [Χωρίς Κατασκευαστή]'					AS `Περιγραφή`
				UNION SELECT
					'T'										AS `Check_State`,
					LPAD(p01, 4, 0)							AS `Κωδικός`,
					CONCAT('(', LPAD(p01, 4, 0), ') ', p02)	AS `Περιγραφή Με Κωδικό`,
					p02										AS `Περιγραφή`
				FROM [PEG_DB].i49
				ORDER BY `Περιγραφή`"

            If Me.TMP_DataSet.Tables.Contains("Kataskeyastes") Then
                Me.TMP_DataSet.Tables.Remove("Kataskeyastes")
            End If
            Me.TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Kataskeyastes"))

            Me.CHK_LB_Kataskeyastes.DisplayMember = "Περιγραφή Με Κωδικό"
            Me.CHK_LB_Kataskeyastes.ValueMember = "Κωδικός"

            Me.CHK_LB_Kataskeyastes.CheckMember = "Check_State"
            Me.CHK_LB_Kataskeyastes.DataSource = Me.TMP_DataSet.Tables("Kataskeyastes")
            Call Get_Checked_Kataskeyastes()


            ' Item type codes are padded to 11 digits, and the placeholder shows eleven zeros to
            ' match that width.
            SQL_String = "SELECT
					'T'											AS `Check_State`,
					'0'											AS `Κωδικός`,
					'(00000000000) [Χωρίς Τύπο Είδους]'			AS `Περιγραφή Με Κωδικό`,
					' [Χωρίς Τύπο Είδους]'						AS `Περιγραφή`
				UNION SELECT
					'T'											AS `Check_State`,
					LPAD(p01, 11, 0)							AS `Κωδικός`,
					CONCAT('(', LPAD(p01, 11, 0), ') ', p02)	AS `Περιγραφή Με Κωδικό`,
					p02											AS `Περιγραφή`
				FROM [PEG_DB].i10
				ORDER BY `Περιγραφή`"

            If Me.TMP_DataSet.Tables.Contains("Typoi_Eidwn") Then
                Me.TMP_DataSet.Tables.Remove("Typoi_Eidwn")
            End If
            Me.TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Typoi_Eidwn"))

            Me.CHK_LB_Typoi_Eidwn.DisplayMember = "Περιγραφή Με Κωδικό"
            Me.CHK_LB_Typoi_Eidwn.ValueMember = "Κωδικός"

            Me.CHK_LB_Typoi_Eidwn.CheckMember = "Check_State"
            Me.CHK_LB_Typoi_Eidwn.DataSource = Me.TMP_DataSet.Tables("Typoi_Eidwn")
            Call Get_Checked_Typoi_Eidwn()


            SQL_String = "SELECT
					'T'											AS `Check_State`,
					'0'											AS `Κωδικός`,
					'(0000) [Χωρίς Ομάδα]'						AS `Περιγραφή Με Κωδικό`,
					' [Χωρίς Ομάδα]'							AS `Περιγραφή`
				UNION SELECT
					'T'											AS `Check_State`,
					LPAD(nr01, 4, 0)							AS `Κωδικός`,
					CONCAT('(', LPAD(nr01, 4, 0), ') ', p00)	AS `Περιγραφή Με Κωδικό`,
					p00											AS `Περιγραφή`
				FROM [PEG_DB].i21
				ORDER BY `Περιγραφή`"

            If Me.TMP_DataSet.Tables.Contains("Omades") Then
                Me.TMP_DataSet.Tables.Remove("Omades")
            End If
            Me.TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Omades"))

            Me.CHK_LB_Omades.DisplayMember = "Περιγραφή Με Κωδικό"
            Me.CHK_LB_Omades.ValueMember = "Κωδικός"

            Me.CHK_LB_Omades.CheckMember = "Check_State"
            Me.CHK_LB_Omades.DataSource = Me.TMP_DataSet.Tables("Omades")
            Call Get_Checked_Omades()


            ' Stores get no placeholder row, so every item in this list is a row of the table.
            SQL_String = "SELECT
					'T'												AS `Check_State`,
					LPAD(p01, 4, 0)									AS `Κωδικός`,
					CONCAT('(', LPAD(p01, 4, 0), ') ', tit_line1)	AS `Περιγραφή Με Κωδικό`,
					tit_line1										AS `Περιγραφή`
				FROM [PEG_DB].t07
				ORDER BY `Περιγραφή`"

            If Me.TMP_DataSet.Tables.Contains("Katasthmata") Then
                Me.TMP_DataSet.Tables.Remove("Katasthmata")
            End If
            Me.TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Katasthmata"))

            Me.CHK_LB_Katasthmata.DisplayMember = "Περιγραφή Με Κωδικό"
            Me.CHK_LB_Katasthmata.ValueMember = "Κωδικός"

            Me.CHK_LB_Katasthmata.CheckMember = "Check_State"
            Me.CHK_LB_Katasthmata.DataSource = Me.TMP_DataSet.Tables("Katasthmata")
            Call Get_Checked_Katasthmata()


            ' Dates are set only when empty, so values that are already present are kept. The
            ' default range runs from 1 January of the current year up to the present moment.
            If IsNothing(Me.Combo_Date_Apo.EditValue) Then
                Me.Combo_Date_Apo.EditValue = New DateTime(DateTime.Now.Year, 1, 1)
            End If

            If IsNothing(Me.Combo_Date_Ews.EditValue) Then
                Me.Combo_Date_Ews.EditValue = Date.Now
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Default)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(IsNothing(ex.InnerException), "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
