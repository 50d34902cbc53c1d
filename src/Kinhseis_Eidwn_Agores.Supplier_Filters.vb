' Drives the filter pickers, grid options and shutdown logic of an item-movement (purchases) form.
' A change of supplier category reloads the "Promhtheytes" table in TMP_DataSet and binds it, all
' rows checked, to a checked list. Its checked rows then become the popup's descriptions
' (EditValue) and codes (Tag). A change of item group reloads the "Ypoomades_Eidwn" table in the
' same way, and every subgroup starts checked. Other handlers copy the focused grid to the
' clipboard, toggle cell merging on fixed columns and save every grid view's layout on close, and
' a nested control asks how much to export.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.Export
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars

Partial Public Class Kinhseis_Eidwn_Agores
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Copies the focused view's selection as plain text. The mode is set on every call because the
    ''' formatted-copy handler changes the same clipboard option on the view.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)

        Try
            ' A BandedGridView passes this cast because it derives from GridView. Any other view
            ' gives Nothing, and the exception that follows is reported by the Catch.
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            View.CopyToClipboard()
        Catch ex As Exception
            ' The message names the method and adds the exception text, plus the full inner
            ' exception when there is one.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same as the plain-text copy, but Formatted mode puts the cells on the clipboard with their
    ''' display formatting.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)

        Try
            Dim View As GridView = TryCast(Grid_List.FocusedView, GridView)
            View.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            View.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Any change of the selected categories rebuilds the supplier list, which also resets every
    ''' supplier to checked.
    ''' </summary>
    Private Sub CHK_Kathgories_Promhtheytwn_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Kathgories_Promhtheytwn.EditValueChanged

        Fr_Combo_Promhtheytes_Refresh()

    End Sub

    ''' <summary>
    ''' The combo's EditValue is placed directly inside IN (...), so it must already be a
    ''' comma-separated list of SQL literals. When it is empty, '-1' is used so the IN list is never
    ''' empty. Every row gets Check_State 'T', so suppliers start checked.
    ''' </summary>
    Private Sub Fr_Combo_Promhtheytes_Refresh()

        Try

            Dim Str_SQL_PEG As String =
                    "SELECT
				'T'						 AS `Check_State`,
                nr01					 AS `Κωδικός`,
                CONCAT(nr01, ' - ', p19) AS `Περιγραφή`
            FROM [PEG_DB].a00
            WHERE p03 IN ( " & If(CHK_Kathgories_Promhtheytwn.EditValue.ToString <> "", CHK_Kathgories_Promhtheytwn.EditValue.ToString, "'-1'") & ") 
            ORDER BY p19"

            ' A DataSet throws on a second table with the same name, so the old table is removed
            ' before the new one is added.
            If TMP_DataSet.Tables.Contains("Promhtheytes") Then
                TMP_DataSet.Tables.Remove("Promhtheytes")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(Str_SQL_PEG, "Promhtheytes"))
            CHK_LB_Promhtheytes.DisplayMember = "Περιγραφή"
            CHK_LB_Promhtheytes.ValueMember = "Κωδικός"
            ' The check state is bound to the string column Check_State.
            ' CHK_LB_Promhtheytes_ConvertCheckValue maps its 'T'/'F' values to and from booleans.
            CHK_LB_Promhtheytes.CheckMember = "Check_State"
            CHK_LB_Promhtheytes.DataSource = TMP_DataSet.Tables("Promhtheytes")

            ' Recomputes the popup text and Tag at once, so they match the freshly loaded,
            ' all-checked list.
            Get_Checked_Promhtheytes()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Combo_Promhtheytes_Refresh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' On a get, only the exact string "T" reads as checked and anything else as unchecked. On a
    ''' set, True becomes "T" and False "F". A Nothing value is left as it is, and a failed
    ''' conversion is swallowed, leaving e.Value unchanged.
    ''' </summary>
    Private Sub CHK_LB_Promhtheytes_ConvertCheckValue(sender As Object, e As ConvertCheckValueEventArgs) Handles CHK_LB_Promhtheytes.ConvertCheckValue

        Try

            If e.Value Is Nothing Then

                Exit Sub

            End If

            If e.IsGet Then

                e.Value = (e.Value.ToString = "T")

            End If

            If e.IsSet Then

                e.Value = If(CBool(e.Value), "T", "F")

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Neither button updates the popup's text or Tag. PopupContainerControl_Promhtheytes_Leave
    ''' recomputes them when the popup loses focus.
    ''' </summary>
    Private Sub BTN_Promhtheytes_Check_Click(sender As Object, e As EventArgs) Handles BTN_Promhtheytes_Check.Click

        CHK_LB_Promhtheytes.CheckAll()

    End Sub

    Private Sub BTN_Promhtheytes_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Promhtheytes_Uncheck.Click

        CHK_LB_Promhtheytes.UnCheckAll()

    End Sub

    Private Sub PopupContainerControl_Promhtheytes_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Promhtheytes.Leave

        ' Clears any search text left in the popup before the checked rows are collected.
        SearchControl_Promhtheytes.ClearFilter()
        Get_Checked_Promhtheytes()

    End Sub

    ''' <summary>
    ''' Joins the checked rows into two strings. For example, checked codes 101 and 205 give "101,
    ''' 205, " after the loop, and trimming the last two characters leaves Tag = "101, 205". With
    ''' nothing checked, both EditValue and Tag end up as empty strings.
    ''' </summary>
    Private Sub Get_Checked_Promhtheytes()

        Dim Selected_Values As String = ""
        Dim Selected_Descriptions As String = ""

        For Each dataRowView As DataRowView In CHK_LB_Promhtheytes.CheckedItems


            Selected_Values += dataRowView("Κωδικός").ToString & ", "
            Selected_Descriptions += dataRowView("Περιγραφή").ToString & ", "


        Next

        Popup_Promhtheytes.EditValue = ""
        ' Every row appends ", ", so a non-empty string always ends with that separator, and
        ' cutting two characters removes exactly it.
        If Selected_Descriptions <> "" AndAlso Selected_Descriptions.Length > 2 Then

            Popup_Promhtheytes.EditValue = Selected_Descriptions.Substring(0, Selected_Descriptions.Length - 2)

        End If

        Popup_Promhtheytes.Tag = ""
        If Selected_Values <> "" AndAlso Selected_Values.Length > 2 Then

            Popup_Promhtheytes.Tag = Selected_Values.Substring(0, Selected_Values.Length - 2)

        End If

    End Sub

    ''' <summary>
    ''' A change of item groups rebuilds the subgroup list and rechecks every subgroup.
    ''' </summary>
    Private Sub CHK_Omades_Eidwn_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Omades_Eidwn.EditValueChanged

        Fr_Combo_Ypoomades_Refresh()

    End Sub

    Private Sub Fr_Combo_Ypoomades_Refresh()

        Try

            ' Uses the same IN-list pattern as the supplier query, with the '-1' substitute when
            ' no group is selected.
            Dim Str_SQL_PEG As String =
                    "SELECT
                nr01					 AS `Κωδικός`,
                CONCAT(nr01, ' - ', p00) AS `Περιγραφή`
            FROM [PEG_DB].i22
            WHERE p01 IN ( " & If(CHK_Omades_Eidwn.EditValue.ToString <> "", CHK_Omades_Eidwn.EditValue.ToString, "'-1'") & ") 
            ORDER BY p00"

            If TMP_DataSet.Tables.Contains("Ypoomades_Eidwn") Then
                TMP_DataSet.Tables.Remove("Ypoomades_Eidwn")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(Str_SQL_PEG, "Ypoomades_Eidwn"))
            REP_CHK_YpoOmades_Eidwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_YpoOmades_Eidwn.DisplayMember = "Περιγραφή"
            REP_CHK_YpoOmades_Eidwn.ValueMember = "Κωδικός"
            REP_CHK_YpoOmades_Eidwn.DataSource = TMP_DataSet.Tables("Ypoomades_Eidwn")
            ' GetItems is called first so that the loop below walks the items of the table just
            ' bound.
            REP_CHK_YpoOmades_Eidwn.GetItems()
            For Each_Index As Integer = 0 To REP_CHK_YpoOmades_Eidwn.Items.Count - 1

                REP_CHK_YpoOmades_Eidwn.Items(Each_Index).CheckState = CheckState.Checked

            Next
            ' With every item checked, the subgroup editor's value becomes every loaded subgroup.
            CHK_YpoOmades_Eidwn.EditValue = REP_CHK_YpoOmades_Eidwn.GetCheckedItems

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Combo_Ypoomades_Refresh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' When checked, merging is first turned off for every column and then turned on for just
    ''' twelve named columns. Columns(...) looks them up by field name, so a missing name raises an
    ''' exception that is reported by the Catch.
    ''' </summary>
    Private Sub CHK_Merge_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles CHK_Merge.CheckedChanged

        Try

            With GV_List

                Select Case CHK_Merge.Checked

                    Case True

                        .OptionsView.AllowCellMerge = True

                        For Each_Column_Index As Integer = 0 To .Columns.Count - 1
                            .Columns(Each_Column_Index).OptionsColumn.AllowMerge = DefaultBoolean.False
                        Next

                        .Columns("Κωδ. Προμηθευτή").OptionsColumn.AllowMerge = DefaultBoolean.True
                        .Columns("Επωνυμία Προμηθευτή").OptionsColumn.AllowMerge = DefaultBoolean.True
                        .Columns("Ημ. Κίνησης").OptionsColumn.AllowMerge = DefaultBoolean.True
                        .Columns("ΜΚ Παραστατικού Κίνησης").OptionsColumn.AllowMerge = DefaultBoolean.True
                        .Columns("Τύπος Παραστατικού Κίνησης").OptionsColumn.AllowMerge = DefaultBoolean.True
                        .Columns("Αριθμός Παραστατικού Κίνησης").OptionsColumn.AllowMerge = DefaultBoolean.True
                        .Columns("Κατάστημα Κίνησης").OptionsColumn.AllowMerge = DefaultBoolean.True
                        .Columns("Αποθήκη Κίνησης").OptionsColumn.AllowMerge = DefaultBoolean.True

                        .Columns("Κατασκευαστής").OptionsColumn.AllowMerge = DefaultBoolean.True
                        .Columns("Ομάδα").OptionsColumn.AllowMerge = DefaultBoolean.True
                        .Columns("Υποομάδα").OptionsColumn.AllowMerge = DefaultBoolean.True
                        .Columns("Τύπος").OptionsColumn.AllowMerge = DefaultBoolean.True

                    Case False

                        ' Turning the view-level option off disables all merging, so the
                        ' per-column flags are left as they are.
                        .OptionsView.AllowCellMerge = False

                End Select

            End With

        Catch ex As Exception

            ' Unlike the other handlers, this message omits the exception text.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (CHK_Merge_CheckedChanged).",
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub Kinhseis_Eidwn_Agores_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Both toggles are switched off before the layouts are saved, so the stored layouts are
        ' captured with them off.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' Each view's layout is written to memory and saved as bytes under the form's name and the
        ' view's name. A view that is not a BandedGridView makes TryCast return Nothing; the
        ' swallowed exception skips only that view.
        For Each View As Object In Grid_List.ViewCollection

            Try

                Dim stream As New MemoryStream()
                TryCast(View, BandedGridView).SaveLayoutToStream(stream)
                Save_Grid_Layout(Name, TryCast(View, BandedGridView).Name, stream.ToArray)

            Catch ex As Exception

            End Try

        Next

        MyBase.Dispose()

    End Sub

    ''' <summary>
    ''' Asks whether an export should cover only the parent list or the parent plus its expanded
    ''' detail lists. The answer is read through RDG_Value.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        Public Sub New()

            Dim layoutControl1 As New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}

            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine,
                                                               .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical}

            Question_Label2 = New LabelControl With {.Text = ""}

            ' Preselects option "1", the parent list only, once the items below are added.
            RDG_Type = New RadioGroup With {.EditValue = "1"}

            Question_Label3 = New LabelControl With {.Text = ""}
            Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine &
                                                                          "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine,
                                                               .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical,
                                                               .ForeColor = Color.Blue}

            Dim Rdg_1 As New RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim Rdg_2 As New RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {Rdg_1, Rdg_2})
            ' One column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            ' Question_Label2 and Question_Label3 have empty text, so they add blank rows around
            ' the radio group.
            layoutControl1.AddItem(String.Empty, Question_Label1)
            layoutControl1.AddItem(String.Empty, Question_Label2)
            layoutControl1.AddItem(" ", RDG_Type)
            layoutControl1.AddItem(String.Empty, Question_Label3)
            layoutControl1.AddItem("  ", Question_Label4)
            Controls.Add(layoutControl1)

            ' Base size is 150 by 500, scaled by MainForm's ratios. For example, a ratio of 1.25
            ' gives CInt(187.5) = 188 (banker's rounding) for the height and 625 for the width.
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            Me.Width = CInt(500 * MainForm.X_Ratio)

        End Sub

        ''' <summary>
        ''' Returns "1" for the parent list only or "2" for parent and detail lists, and "1" unless
        ''' the user changes the choice.
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get

                Return RDG_Type.EditValue.ToString

            End Get
        End Property

    End Class

End Class
