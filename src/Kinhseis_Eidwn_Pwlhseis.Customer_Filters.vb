' Handles grid presentation and the filter popups of a sales-movement form. Custom-draw and merge
' handlers style a fixed set of movement columns, and a merge toggle limits cell merging to a
' named column list. The category and group editors each build a SQL IN clause from their edit
' value, reload a lookup table into TMP_DataSet and rebind a checklist. For customers,
' Get_Checked_Pelates then turns the checked rows into the popup's text and Tag. On closing, each
' view's layout is saved, and a nested MessageControl offers a two-way export choice read back
' through RDG_Value.
Imports System.IO
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraSpreadsheet

Partial Public Class Kinhseis_Eidwn_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Only visible columns whose FieldName is in the list below are custom drawn. Every other
    ''' footer cell keeps the grid's own drawing because e.Handled stays False, which is also the
    ''' result if any step throws, since exceptions are swallowed.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If e.Column.Visible = False Then Exit Sub

            Dim Footer_List_Columns() As String = {"Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)", "Αξία Κίνησης (Με Φόρους)", "Φ.Π.Α Κίνησης", "Τελική Αξία Κίνησης", "Αξιακή Ποσότητα * Τιμή Αγοράς"}
            If Footer_List_Columns.Contains(e.Column.FieldName) = False Then Exit Sub

            ' The default drawing is painted first, and the two fills below then cover it, so only
            ' the text drawn afterwards remains visible.
            e.DefaultDraw()
            Dim rect As Rectangle = e.Bounds
            ' Shrinking by one pixel per side leaves the red fill of the full bounds showing as a
            ' one-pixel frame; for example, bounds of 100x20 at (0,0) give an inner rectangle of
            ' 98x18 at (1,1).
            rect.Inflate(-1, -1)
            Dim bFont As Font = New Font("Tahoma", 10, FontStyle.Bold)
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            Dim brush As Brush = New SolidBrush(e.Column.AppearanceHeader.BackColor)
            e.Graphics.FillRectangle(brush, rect)
            ' The bold font goes on e.Appearance before DrawString uses it and is disposed only
            ' after drawing, together with the brush.
            e.Appearance.Font = bFont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            brush.Dispose()
            bFont.Dispose()
            ' Marking the event handled stops the grid from drawing its own footer over the custom
            ' one.
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Colours both quantity cells red when the two quantity values of the row differ as strings.
    ''' For example, values 3 and 2 turn both cells red, while 4 and 4 leave them unchanged.
    ''' </summary>
    Private Sub GV_List_CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs) Handles GV_List.CustomDrawCell
        Try
            ' Negative row handles are not data rows, so they are skipped before any values are
            ' read.
            If e.RowHandle < 0 Then Exit Sub

            Dim Validate_Quantity_Colmns() As String = {"Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)"}

            If Validate_Quantity_Colmns.Contains(e.Column.FieldName) = False Then Exit Sub

            ' If either value is Nothing, ToString throws, the exception is swallowed and the cell
            ' keeps its normal colour.
            If GV_List.GetRowCellValue(e.RowHandle, "Ποσότητα Κίνησης (Τεμαχιακή)").ToString <> GV_List.GetRowCellValue(e.RowHandle, "Ποσότητα Κίνησης (Αξιακή)").ToString Then
                e.Appearance.BackColor = Color.Red
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only the document-type column gets a custom merge rule: two adjacent cells merge only when
    ''' both the document key column and the type text match. For example, rows with key 7/"A" and
    ''' 7/"A" merge, while 7/"A" and 8/"A" do not. Other columns keep the grid's default rule
    ''' because Handled is set only inside this branch.
    ''' </summary>
    Private Sub GV_List_CellMerge(sender As Object, e As CellMergeEventArgs) Handles GV_List.CellMerge
        If ({"Τύπος Παραστατικού Κίνησης"}.Contains(e.Column.FieldName) = True) Then
            Dim view As GridView = CType(sender, GridView)

            Dim val1 As String = view.GetRowCellValue(e.RowHandle1, "ΜΚ Παραστατικού Κίνησης").ToString
            Dim val2 As String = view.GetRowCellValue(e.RowHandle2, "ΜΚ Παραστατικού Κίνησης").ToString

            Dim valt1 As String = view.GetRowCellValue(e.RowHandle1, e.Column).ToString
            Dim valt2 As String = view.GetRowCellValue(e.RowHandle2, e.Column).ToString

            If val1 = val2 And valt1 = valt2 Then
                e.Merge = True
            Else
                e.Merge = False
            End If
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the Copy_Headers_Enabled field and the grid's CopyColumnHeaders option in step with
    ''' the menu check item.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        Dim CheckMenuItem As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)
        If CheckMenuItem.Checked = True Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' The clipboard mode is set on the focused view itself, so it stays in effect for later copies
    ''' until the formatted handler changes it.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View1 As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            View1.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
            View1.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the plain-text copy, but it leaves the focused view in Formatted clipboard mode.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View1 As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            View1.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted
            View1.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Any change to the selected categories reloads the customer checklist, which also resets the
    ''' popup's text and Tag.
    ''' </summary>
    Private Sub CHK_Kathgories_Pelatwn_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Kathgories_Pelatwn.EditValueChanged
        Fr_Combo_Pelates_Refresh()
    End Sub

    ''' <summary>
    ''' The category edit value is placed directly inside the IN clause. When it is empty, '-1' is
    ''' used so the SQL stays valid and only rows whose p03 equals '-1' are returned. Every row
    ''' carries 'T' as its check state, so all loaded customers start checked.
    ''' </summary>
    Private Sub Fr_Combo_Pelates_Refresh()
        Try

            Dim SQLScript As String = "SELECT
				'T'						 AS `Check_State`,                
				nr01					 AS `Κωδικός`,
                CONCAT(nr01, ' - ', p19) AS `Περιγραφή`
            FROM [PEG_DB].a01
            WHERE p03 IN ( " + If(CHK_Kathgories_Pelatwn.EditValue.ToString = "", "'-1'", CHK_Kathgories_Pelatwn.EditValue.ToString) + ") 
            ORDER BY p19"

            ' The old table is removed first because DataTableCollection.Add throws when a table
            ' with the same name already exists.
            If TMP_DataSet.Tables.Contains("Pelates") Then
                TMP_DataSet.Tables.Remove("Pelates")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQLScript, "Pelates"))
            CHK_LB_Pelates.DisplayMember = "Περιγραφή"
            CHK_LB_Pelates.ValueMember = "Κωδικός"
            CHK_LB_Pelates.CheckMember = "Check_State"
            CHK_LB_Pelates.DataSource = TMP_DataSet.Tables("Pelates")

            Get_Checked_Pelates()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Combo_Pelates_Refresh)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the 'T'/'F' strings in Check_State to the Boolean state of the checklist and back; a
    ''' Nothing value passes through unchanged.
    ''' </summary>
    Private Sub CHK_LB_ConvertCheckValue(sender As Object, e As ConvertCheckValueEventArgs) Handles CHK_LB_Pelates.ConvertCheckValue
        Try

            If e.Value Is Nothing Then Exit Sub

            ' Reading the value gives True only for "T"; "F" or any other text reads as False.
            If e.IsGet Then e.Value = e.Value.ToString = "T"
            If e.IsSet Then e.Value = If(CBool(e.Value) = True, "T", "F")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BTN_Pelates_Check_Click(sender As Object, e As EventArgs) Handles BTN_Pelates_Check.Click
        CHK_LB_Pelates.CheckAll()
    End Sub

    Private Sub BTN_Pelates_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Pelates_Uncheck.Click
        CHK_LB_Pelates.UnCheckAll()
    End Sub

    ''' <summary>
    ''' Clears the search text and then rebuilds the popup's text and Tag from the items that are
    ''' checked when the popup is left.
    ''' </summary>
    Private Sub PopupContainerControl_Pelates_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Pelates.Leave
        SearchControl_Pelates.ClearFilter()
        Get_Checked_Pelates()
    End Sub

    ''' <summary>
    ''' Joins the checked rows with ", " and then cuts the trailing separator. For example, checked
    ''' codes 10 and 12 give Tag "10, 12", and the descriptions are joined the same way. With
    ''' nothing checked, both become "".
    ''' </summary>
    Private Sub Get_Checked_Pelates()
        Dim Codes As String = ""
        Dim Description As String = ""
        For Each rowView As DataRowView In CHK_LB_Pelates.CheckedItems
            Codes = Codes + rowView.Item("Κωδικός").ToString + ", "
            Description = Description + rowView.Item("Περιγραφή").ToString + ", "
        Next

        Popup_Pelates.EditValue = ""
        ' A single empty entry yields just ", ", whose length of 2 fails this test, so the value
        ' stays "".
        If Description <> "" AndAlso Description.Length > 2 Then
            Popup_Pelates.EditValue = Description.Substring(0, Description.Length - 2)
        End If

        Popup_Pelates.Tag = ""
        If Codes <> "" AndAlso Codes.Length > 2 Then
            Popup_Pelates.Tag = Codes.Substring(0, Codes.Length - 2)
        End If

    End Sub

    ''' <summary>
    ''' A change to the selected groups reloads the subgroup list, with every subgroup checked
    ''' again.
    ''' </summary>
    Private Sub CHK_Omades_Eidwn_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Omades_Eidwn.EditValueChanged
        Fr_Combo_Ypoomades_Refresh()
    End Sub

    ''' <summary>
    ''' Uses the same '-1' fallback for an empty group selection as the customer query, then rebinds
    ''' the repository checklist to the fresh table.
    ''' </summary>
    Private Sub Fr_Combo_Ypoomades_Refresh()
        Try

            Dim SQLScript As String = "SELECT
                nr01					 AS `Κωδικός`,
                CONCAT(nr01, ' - ', p00) AS `Περιγραφή`
            FROM [PEG_DB].i22
            WHERE p01 IN ( " + If(CHK_Omades_Eidwn.EditValue.ToString = "", "'-1'", CHK_Omades_Eidwn.EditValue.ToString) + ") 
            ORDER BY p00"

            If TMP_DataSet.Tables.Contains("Ypoomades_Eidwn") Then
                TMP_DataSet.Tables.Remove("Ypoomades_Eidwn")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQLScript, "Ypoomades_Eidwn"))

            REP_CHK_YpoOmades_Eidwn.SelectAllItemCaption = "(Επιλογή Όλων)"
            REP_CHK_YpoOmades_Eidwn.DisplayMember = "Περιγραφή"
            REP_CHK_YpoOmades_Eidwn.ValueMember = "Κωδικός"
            REP_CHK_YpoOmades_Eidwn.DataSource = TMP_DataSet.Tables("Ypoomades_Eidwn")

            ' GetItems fills Items from the new DataSource, so the loop that checks every item
            ' must run after it.
            REP_CHK_YpoOmades_Eidwn.GetItems()
            For x = 0 To REP_CHK_YpoOmades_Eidwn.Items.Count - 1
                REP_CHK_YpoOmades_Eidwn.Items(x).CheckState = Windows.Forms.CheckState.Checked
            Next
            ' Copies the all-checked state into the editor's value so the editor starts with every
            ' loaded subgroup selected.
            CHK_YpoOmades_Eidwn.EditValue = REP_CHK_YpoOmades_Eidwn.GetCheckedItems

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Combo_Ypoomades_Refresh)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Turning merging on first disables it for every column and then enables it for a fixed list,
    ''' so no other column merges. Turning it off clears only the view-level switch and leaves the
    ''' per-column flags as they were. A missing column name makes Columns return Nothing, the
    ''' assignment throws and the error message is shown.
    ''' </summary>
    Private Sub CHK_Merge_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles CHK_Merge.CheckedChanged
        Try

            With GV_List
                Select Case CHK_Merge.Checked
                    Case True
                        .OptionsView.AllowCellMerge = True
                        For x = 0 To .Columns.Count - 1
                            .Columns(x).OptionsColumn.AllowMerge = DefaultBoolean.False
                        Next

                        .Columns("Κωδ. Πελάτη").OptionsColumn.AllowMerge = DefaultBoolean.True
                        .Columns("Επωνυμία Πελάτη").OptionsColumn.AllowMerge = DefaultBoolean.True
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

                    Case Else
                        .OptionsView.AllowCellMerge = False
                End Select
            End With
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (CHK_Merge_CheckedChanged).", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Turns off the find panel and row-filter toggles before the layouts are saved.
    ''' </summary>
    Private Sub Kinhseis_Eidwn_Pwlhseis_FormClosing(sender As Object, e As Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' Views that are not BandedGridView make TryCast return Nothing, which throws inside the
        ' Try and is ignored, so only banded views have their layouts saved, each keyed by form
        ' name and view name.
        For Each View1 In Grid_List.ViewCollection
            Try
                Dim Layout_Stream As New MemoryStream
                TryCast(View1, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(Layout_Stream)
                Save_Grid_Layout(Me.Name, TryCast(View1, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, Layout_Stream.ToArray())
            Catch ex As Exception

            End Try
        Next

        ' The form disposes itself at the end of closing.
        Me.Dispose()
    End Sub

#Region "Welcome Message"

    ''' <summary>
    ''' User control that asks whether to export only the parent list or the parent together with
    ''' its expanded child lists. The chosen value is read back through RDG_Value.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        ''' <summary>
        ''' These fields are assigned again in the constructor, which ReadOnly allows, so the
        ''' constructed instances are the ones placed in the layout.
        ''' </summary>
        ReadOnly Question_Label1 As New LabelControl
        ReadOnly Question_Label2 As New LabelControl
        ReadOnly Question_Label3 As New LabelControl
        ReadOnly Question_Label4 As New LabelControl
        ReadOnly RDG_Type As New RadioGroup
        Public Sub New()
            MyBase.New()

            Dim LayoutControl1 As New LayoutControl With {
                .Dock = DockStyle.Fill
            }

            Question_Label1 = New LabelControl With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?
",
                .AutoSizeMode = LabelAutoSizeMode.Vertical
            }

            Question_Label2 = New LabelControl With {
                .Text = ""
            }

            ' "1" is preselected, so the parent-only option is chosen unless the user changes it.
            RDG_Type = New RadioGroup With {
                .EditValue = "1"
            }

            Question_Label3 = New LabelControl With {
                .Text = ""
            }

            Question_Label4 = New LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand.
*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze.
",
                .AutoSizeMode = LabelAutoSizeMode.Vertical,
                .ForeColor = Color.Blue
            }

            Dim Item1 As New RadioGroupItem With {
                .Description = "Γονική Λίστα",
                .Value = "1"
            }

            Dim Item2 As New RadioGroupItem With {
                .Description = "Γονική και Θυγατρικές Λίστες",
                .Value = "2"
            }

            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {Item1, Item2})
            ' A single column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            ' Items are added in display order; the two empty labels act as spacing around the
            ' radio group.
            LayoutControl1.AddItem(String.Empty, Question_Label1)
            LayoutControl1.AddItem(String.Empty, Question_Label2)
            LayoutControl1.AddItem(" ", RDG_Type)
            LayoutControl1.AddItem(String.Empty, Question_Label3)
            LayoutControl1.AddItem("  ", Question_Label4)

            Controls.Add(LayoutControl1)
            ' The 500 by 150 base size is scaled by the ratios on MainForm.
            Height = CInt(150 * MainForm.Y_Ratio)
            Width = CInt(500 * MainForm.X_Ratio)

        End Sub

        ''' <summary>
        ''' Returns "1" for the parent list only or "2" for the parent and child lists, as set on
        ''' the two radio items.
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

    End Class

#End Region

End Class
