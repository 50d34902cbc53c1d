' Event handlers of the subscription-info form, plus a small dialog control used for export
' choices. Toolbar buttons open the services form after a per-user permission check, or open the
' automation settings dialog. A check item switches the comments column between a memo editor and
' a single-line editor. When the form closes, every grid view's layout is written to the database
' and the form is disposed. MessageControl lets the user pick between exporting only the parent
' list or the parent list with its child lists, and returns the choice through RDG_Value.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout

Partial Public Class Syndromes_Send_Info
    Inherits DevExpress.XtraEditors.XtraForm

	' Datasets

	' SQL Queries

	' Repository Items

	Public Sub Fr_Search_After_Add_Edit_GV_Ananewseis(ByVal ID As String)
		' The query template's HAVING, GROUP and ORDER placeholders are cleared, so the query runs
		' with none of them.
		Dim SQL As String = Query_GV_Ananewseis
		SQL = SQL.Replace("[%%HAVING%%]", "")
		SQL = SQL.Replace("[%%GROUP%%]", "")
		SQL = SQL.Replace("[%%ORDER%%]", "")

		' Any earlier copy is removed first, because the DataSet cannot hold two tables with the
		' same name.
		If Me.TMP_DataSet.Tables.Contains("View_Ananewseis_Edited_Rows") Then Me.TMP_DataSet.Tables.Remove("View_Ananewseis_Edited_Rows")
		Me.TMP_DataSet.Tables.Add(Mod_SQL_Functions.RETURN_TABLE(SQL, "View_Ananewseis_Edited_Rows"))
	End Sub

    Private Sub CHK_Sxolia_Memo_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Sxolia_Memo.CheckedChanged
        Dim columnSxoliaSyndromhs As GridColumn = GV_List.Columns("Σχόλια")
        ' Checked selects the memo editor; unchecked selects the plain text editor.
        columnSxoliaSyndromhs.ColumnEdit = If(CHK_Sxolia_Memo.Checked, Col_Grid_Memo_Sxolia_Syndromhs, Col_Grid_Text_Sxolia_Syndromhs)
    End Sub

	Private Sub BTN_Yphresies_Show_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Yphresies_Show.ItemClick
		Try
			' Access is checked against the current user, the services management area and the
			' form-access right.
			If Mod_SQL_Functions.Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Πρόσβαση στη Φόρμα") Then
				Yphresies.ShowDialog()
			Else
				DevExpress.XtraEditors.XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		Catch ex As Exception
			' The message shows the handler's name and, when present, the full inner exception.
			DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Yphresies_Show_ItemClick)." &
				Chr(13) & Chr(10) & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub BTN_Rythmish_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Rythmish.ItemClick
		Syndromes_Automation_Settings.ShowDialog(Me)
	End Sub

	' ----------------------------------------------------------------------------------------------------

	Private Sub Syndromes_Send_Info_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		' These options are switched off before the layouts below are saved.
		Chk_Show_Find.Checked = False
		Chk_Show_Row_Filters.Checked = False

		' Grid View Layout
		For Each View In Grid_List.ViewCollection
			' Each view is saved on its own; an error in one is ignored, so the remaining views
			' are still saved and closing continues.
			Try
				Dim ms = New IO.MemoryStream()
				TryCast(View, BandedGridView).SaveLayoutToStream(ms)
				' Layouts are stored per form name and view name as raw bytes.
				Mod_SQL_Functions.Save_Grid_Layout(Me.Name, TryCast(View, BandedGridView).Name, ms.ToArray())
			Catch ex As Exception

			End Try
		Next

		' The form is disposed at the end of closing.
		Me.Dispose()

	End Sub

	Public Class MessageControl
		Inherits XtraUserControl

		Private ReadOnly Question_Label1 As New LabelControl()
		Private ReadOnly Question_Label2 As New LabelControl()
		Private ReadOnly Question_Label3 As New LabelControl()
		Private ReadOnly Question_Label4 As New LabelControl()
		Private ReadOnly RDG_Type As New RadioGroup()

		Public ReadOnly Property RDG_Value As String
			Get
				' Returns "1" for parent list only or "2" for parent and child lists; it starts as
				' "1".
				Return RDG_Type.EditValue.ToString()
			End Get
		End Property
		Public Sub New()
			Dim Main_Layout As New LayoutControl With {
				.Dock = DockStyle.Fill
			}
			Question_Label1 = New LabelControl With {
				.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine,
				.AutoSizeMode = LabelAutoSizeMode.Vertical
			}
			Question_Label2 = New LabelControl With {
				.Text = ""
			}
			RDG_Type = New RadioGroup With {
				.EditValue = "1"
			}

			Question_Label3 = New LabelControl With {
				.Text = ""
			}
			Question_Label4 = New LabelControl With {
				.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine &
						"*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine,
				.AutoSizeMode = LabelAutoSizeMode.Vertical,
				.ForeColor = Color.Blue
			}

			Dim Button1_Item = New RadioGroupItem With {
				.Description = "Γονική Λίστα",
				.Value = "1"
			}
			Dim Button2_Item = New RadioGroupItem With {
				.Description = "Γονική και Θυγατρικές Λίστες",
				.Value = "2"
			}

			RDG_Type.Properties.Items.AddRange({Button1_Item, Button2_Item})
			' One column stacks the two options vertically.
			RDG_Type.Properties.Columns = 1

			Main_Layout.AddItem(String.Empty, Question_Label1)
			Main_Layout.AddItem(String.Empty, Question_Label2)
			Main_Layout.AddItem(" ", RDG_Type)
			Main_Layout.AddItem(String.Empty, Question_Label3)
			Main_Layout.AddItem("  ", Question_Label4)
			Me.Controls.Add(Main_Layout)
			' Size scales with the main form's ratios, e.g. an X_Ratio of 1.2 gives a width of
			' 600.
			Me.Height = 150 * (MainForm.Y_Ratio)
			Me.Width = 500 * (MainForm.X_Ratio)
		End Sub


	End Class

End Class
