' Handles the display and selection events of a banded report grid and its filter controls. The
' grid events recolour headers in the customization form, paint the footers of four fields, tint
' rows by their "Τύπος" value and replace the row context menu with a single copy command.
' Changing Combo_Katasthmata reloads the "Episthmones" table into the shared TMP_DataSet and binds
' it to CHK_LB_Pelates with every row checked. Get_Checked_Pelates then writes the checked names
' to Popup_Pelates.EditValue and their codes to Popup_Pelates.Tag. On closing, each view's layout
' is stored before the form is disposed.
Imports System.Data.Common
Imports DevExpress.ClipboardSource.SpreadsheetML
Imports MySql.Data.MySqlClient
Imports DevExpress.Utils.VisualEffects
Imports DevExpress.XtraEditors
Imports DevExpress.DataAccess.Native
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Doctors_Report
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Colours a band header only when it is drawn inside the customization form and the band has
    ''' its own header back colour, so that list shows the same colours as the grid. Any exception
    ''' is swallowed, so a painting error does not reach the grid.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the band-header rule to column headers in the customization form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing
        Try
            ' A row menu opened over a cell has its default items cleared and replaced by one
            ' "Αντιγραφή" item that calls GV_Serials_Menu_Copy. Row menus opened away from any
            ' column are left unchanged.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row Then
                If e.HitInfo.Column IsNot Nothing Then
                    CType(e.Menu, DevExpress.Utils.Menu.DXSubMenuItem).Items.Clear()
                    CType(e.Menu, DevExpress.Utils.Menu.DXSubMenuItem).Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Αντιγραφή", AddressOf GV_Serials_Menu_Copy))
                End If
            End If
            ' Column-header menus lose three built-in entries, named by their GridStringId values.
            ' All other entries stay.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then
                CType(e.Menu, DevExpress.XtraGrid.Menu.ViewMenu).Remove(CType(79, DevExpress.XtraGrid.Localization.GridStringId))
                CType(e.Menu, DevExpress.XtraGrid.Menu.ViewMenu).Remove(CType(96, DevExpress.XtraGrid.Localization.GridStringId))
                CType(e.Menu, DevExpress.XtraGrid.Menu.ViewMenu).Remove(CType(95, DevExpress.XtraGrid.Localization.GridStringId))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Custom-paints total footer cells, but only for visible columns whose field is one of the
    ''' four listed. Other cells keep the grid's default drawing.
    ''' </summary>
    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"Κωδ. Κίνησης", "Τεμάχια", "Χρέωση", "Πίστωση"}.Contains(e.Column.FieldName) Then Exit Sub
            e.DefaultDraw()
            ' The full bounds are filled blue, then the rectangle shrunk by one pixel on each side
            ' is filled with the header colour. A 100x20 cell therefore gets a 98x18 inner area
            ' inside a one-pixel blue frame. The text is then drawn in bold Tahoma 10.
            Dim rect As Rectangle = e.Bounds
            rect.Inflate(-1, -1)
            Using ImageFont = New Font("Tahoma", 10, FontStyle.Bold), BackBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            e.Graphics.FillRectangle(BackBrush, rect)
            e.Appearance.Font = ImageFont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            End Using
            ' Handled stops the grid from painting its own footer over this drawing.
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draws group footers the same way as total footers, so both kinds of summary look alike.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Exit Sub
            If Not {"Κωδ. Κίνησης", "Τεμάχια", "Χρέωση", "Πίστωση"}.Contains(e.Column.FieldName) Then Exit Sub
            e.DefaultDraw()
            Dim rect As Rectangle = e.Bounds
            rect.Inflate(-1, -1)
            Using ImageFont = New Font("Tahoma", 10, FontStyle.Bold), BackBrush As New SolidBrush(e.Column.AppearanceHeader.BackColor)
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            e.Graphics.FillRectangle(BackBrush, rect)
            e.Appearance.Font = ImageFont
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, rect)
            End Using
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GV_List_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GV_List.RowStyle
        Try
            ' Negative handles are not data rows, so they keep the default style.
            If e.RowHandle < 0 Then Exit Sub
            ' Data rows get a gradient from the tint to white, chosen by "Τύπος". Any other value
            ' keeps the default. If reading the value fails, the catch leaves the row unstyled.
            Select Case GV_List.GetRowCellValue(e.RowHandle, "Τύπος").ToString
                Case "Γνωμάτευση"
                    e.Appearance.BackColor = Color.LightYellow
                    e.Appearance.BackColor2 = Color.White
                Case "Ακουστικό"
                    e.Appearance.BackColor = Color.Pink
                    e.Appearance.BackColor2 = Color.White
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Forces a white background on the three listed columns, which overrides the row tint set in
    ''' GV_List_RowStyle. The Select repeats the filter above, so every cell that reaches it turns
    ''' white.
    ''' </summary>
    Private Sub GV_List_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GV_List.RowCellStyle
        Try
            If e.RowHandle < 0 Then Exit Sub
            If Not e.Column.Visible Then Exit Sub
            If Not {"Κωδ. Επιστήμονα", "Στοιχεία Επιστήμονα", "Κατάστημα Εξυπηρέτησης"}.Contains(e.Column.FieldName) Then Exit Sub

            Select Case e.Column.FieldName
                Case "Κωδ. Επιστήμονα", "Στοιχεία Επιστήμονα", "Κατάστημα Εξυπηρέτησης"
                    e.Appearance.BackColor = Color.White
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the grid's selection to the clipboard and reports any failure in a message box.
    ''' </summary>
    Private Sub GV_Serials_Menu_Copy()
        Try
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_Serials_Menu_Copy)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Combo_Katasthmata_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Katasthmata.EditValueChanged
        Fr_Load_Episthmones_After_Katasthma_Changed()
    End Sub

    Private Sub Fr_Load_Episthmones_After_Katasthma_Changed()
        Try
            ' The Combo_Katasthmata value is placed inside IN (...) as it stands, so it must
            ' already be a comma-separated ID list. An empty value is replaced by a fixed literal,
            ' so the IN list is never empty.
            Dim TMP_SQL1 = "SELECT
				'T'						 AS `Check_State`,                
				nr01					 AS `Κωδικός`,
                CONCAT(epwnymo, ' ', onoma) AS `Περιγραφή`
            FROM [DEM_DB].m1_doctors
            WHERE katasthma_id IN ( " & If(Combo_Katasthmata.EditValue.ToString <> "", Combo_Katasthmata.EditValue.ToString, "'-1'") & ") 
            ORDER BY epwnymo"
            ' A DataSet rejects a second table with the same name, so the old table is removed
            ' before the reload.
            If TMP_DataSet.Tables.Contains("Episthmones") Then
                TMP_DataSet.Tables.Remove("Episthmones")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(TMP_SQL1, "Episthmones"))

            ' The display, value and check members are set before DataSource, so binding uses
            ' these columns. Check_State comes back as 'T', so every loaded row starts checked.
            CHK_LB_Pelates.DisplayMember = "Περιγραφή"
            CHK_LB_Pelates.ValueMember = "Κωδικός"
            CHK_LB_Pelates.CheckMember = "Check_State"
            CHK_LB_Pelates.DataSource = TMP_DataSet.Tables("Episthmones")

            ' Rebuilds the popup text and codes right away, because the new list arrives fully
            ' checked.
            Get_Checked_Pelates()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Ypoomades_After_Omades_Changed)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the stored "T"/"F" strings to checkbox booleans. When the list reads a value, "T" gives
    ''' True and anything else gives False. When it writes one, True gives "T" and False gives "F".
    ''' Null values are left untouched.
    ''' </summary>
    Private Sub CHK_LB_ConvertCheckValue(sender As Object, e As DevExpress.XtraEditors.ConvertCheckValueEventArgs) Handles CHK_LB_Pelates.ConvertCheckValue
        Try
            If e.Value Is Nothing Then Exit Sub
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
    ''' When focus leaves the popup, the search text is cleared and the checked summary is rebuilt.
    ''' </summary>
    Private Sub PopupContainerControl_Pelates_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Pelates.Leave
        SearchControl_Pelates.ClearFilter()
        Get_Checked_Pelates()
    End Sub

    ''' <summary>
    ''' Joins the codes and names of the checked items, each followed by ", ", then cuts the
    ''' trailing separator. For example, checked codes 12 and 40 build "12, 40, ", which becomes the
    ''' Tag "12, 40". With nothing checked, both EditValue and Tag end up as "".
    ''' </summary>
    Private Sub Get_Checked_Pelates()
        Dim TMP_Pelates_IDs As String = ""
        Dim TMP_Pelates_Text As String = ""
        For Each TMP_Item As Object In CHK_LB_Pelates.CheckedItems
            Dim dataRowView As DataRowView = TryCast(TMP_Item, DataRowView)
            TMP_Pelates_IDs = TMP_Pelates_IDs & dataRowView("Κωδικός").ToString & ", "
            TMP_Pelates_Text = TMP_Pelates_Text & dataRowView("Περιγραφή").ToString & ", "
        Next

        Popup_Pelates.EditValue = ""
        If TMP_Pelates_Text <> "" AndAlso TMP_Pelates_Text.Length > 2 Then
            Popup_Pelates.EditValue = TMP_Pelates_Text.Substring(0, TMP_Pelates_Text.Length - 2)
        End If

        Popup_Pelates.Tag = ""
        If TMP_Pelates_IDs <> "" AndAlso TMP_Pelates_IDs.Length > 2 Then
            Popup_Pelates.Tag = TMP_Pelates_IDs.Substring(0, TMP_Pelates_IDs.Length - 2)
        End If
    End Sub

    Private Sub RDG_Xrewpistwseis_EditValueChanged(sender As Object, e As EventArgs) Handles RDG_Xrewpistwseis.EditValueChanged
        ' RDG_Typos is enabled only for the values "2" and "3". The value "1" also forces
        ' RDG_Typos to "3". Any other value disables it without changing it.
        RDG_Typos.Enabled = RDG_Xrewpistwseis.EditValue.ToString = "2" Or RDG_Xrewpistwseis.EditValue.ToString = "3"
        If RDG_Xrewpistwseis.EditValue.ToString = "1" Then
            RDG_Typos.EditValue = "3"
        End If
    End Sub

    Private Sub Doctors_Report_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Both show toggles are cleared before the layouts are saved.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' Each view's layout is serialized to bytes and stored under the form name and the view
        ' name. If one view fails, the error is reported and the loop moves on to the next view.
        For Each TMP_Grid_View As BandedGridView In Grid_List.ViewCollection
            Try
                Dim stream As New System.IO.MemoryStream()
                TMP_Grid_View.SaveLayoutToStream(stream)
                Save_Grid_Layout(Me.Name, TMP_Grid_View.Name, stream.ToArray())
            Catch ex As Exception
                XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Eidh_Apothikhs_FormClosing). // Αδύνατη αποθήκευση View Layout [" & TMP_Grid_View.Name & "]" & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next

        ' The form is disposed only after every layout has been attempted.
        Me.Dispose()
    End Sub
End Class
