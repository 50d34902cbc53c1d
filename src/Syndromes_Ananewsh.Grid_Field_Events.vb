' Handles the events of GV_List and of the edit panel: grid drawing, the context menu and
' clipboard copy, editors and colours chosen per cell from the "Τύπος Ανανέωσης" value, and the
' start-date, quantity and price rules. Picking a type in Combo_Typos_Ananewshs decides which
' period controls are enabled and what quantity range is allowed, then fills in a start date and a
' quantity. Changes to the period, start date, price source, price or quantity then flow on
' through Fr_Ypologismos_Hm_Lhkshs, the two price routines and the totals. Several handlers assign
' to controls whose own EditValueChanged handlers then fire, so one edit can set off a chain of
' recalculations. Ypologismos_Ekptwshs runs after every update of the sale total and stores its
' results in Pososto_Ekptwshs and Epipleon_Aksia.
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraTab
Imports System.ComponentModel
Imports System.Drawing
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraDialogs.TestForms.Wizard
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Export
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.IO.File

Partial Public Class Syndromes_Ananewsh
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shared, so one bold font object serves the footer cells of every instance of the form
    ''' instead of one being built on each paint.
    ''' </summary>
    Private Shared ReadOnly Footer_Font As New Font("Tahoma", 10, FontStyle.Bold)

#Region "Grid Appearance"

    Private Sub GV_List_CustomDrawBandHeader(sender As Object, e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader
        Try

            ' Only headers drawn inside the customization form are recoloured, so hidden bands
            ' listed there keep the header colour they have in the grid.
            If e.Info.CustomizationForm = True Then
                ' Customization Form with Grouping
                If e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Color.Empty Then
                    e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                    e.Info.AllowColoring = True
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Does the same for column headers as the band handler above: in the customization form a
    ''' column keeps its own header colour when it has one.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader
        Try

            If e.Info.CustomizationForm = True Then
                ' Customization Form with Grouping
                If e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Color.Empty Then
                    e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                    e.Info.AllowColoring = True
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

#End Region

#Region "Menu Copy_Paste"

    Private Sub GV_List_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing

        Try

            ' The row menu is replaced only when the user right-clicks a data cell, meaning a
            ' column was hit and the row handle is zero or more; anywhere else the default menu
            ' stays.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row Then
                If e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1 Then

                    e.Menu.Items.Clear()

                    ' The check item opens in the state stored in Copy_Headers_Enabled, so the
                    ' choice carries over from one opening of the menu to the next.
                    e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                    e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))

                End If
            End If


            ' Clear Sorting and Column Customization are removed from the column header menu; the
            ' other built-in entries stay.
            If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Column Then
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnClearSorting)
                e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnColumnCustomization)
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Grid_Other_Options"
    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm
        ' Assumes the sender is a GridView; the band handlers above show the view is a banded one,
        ' which derives from GridView.
        Dim view As GridView = TryCast(sender, GridView)
        view.CustomizationForm.BackColor = Color.LightYellow
        view.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub
#End Region

#Region "Grid_Custom_Draw_Footer"
    Private Sub GV_List_CustomDrawFooterCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell

        Try

            ' Hidden columns keep the default footer.
            If Not e.Column.Visible Then Return

            Dim view As BandedGridView = TryCast(sender, BandedGridView)
            Dim tmp_View_Name As String = view.Name.ToString

            ' In View_Main only the four listed total columns get the custom footer and the rest
            ' return early; a view with any other name gets the custom footer on every visible
            ' column.
            Select Case tmp_View_Name

                Case "View_Main"

                    Select Case e.Column.FieldName

                        Case "Κωδ.", "Σύνολο Αγοράς", "Σύνολο Πώλησης", "Σύνολο Κέρδους"

                        Case Else

                            Return

                    End Select

            End Select

            ' The default drawing runs first and is then painted over, and Handled at the end
            ' stops the grid from drawing the cell again.
            e.DefaultDraw()

            Dim bounds As Rectangle = e.Bounds
            ' Shrinks the rectangle by one pixel on each side. For example, a 100x20 cell at (0,0)
            ' becomes 98x18 at (1,1), so the blue fill of the full bounds shows as a one-pixel
            ' border around an inner area in the column's header colour.
            bounds.Inflate(-1, -1)
            Using brush1 As New SolidBrush(e.Column.AppearanceHeader.BackColor)
                e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
                e.Graphics.FillRectangle(brush1, bounds)
                e.Appearance.Font = Footer_Font
                ' The text is taken from the footer info the grid has already formatted, so the
                ' summary's display format still applies while only font and background change.
                e.Appearance.DrawString(e.Cache, DirectCast(e.Info, DevExpress.Utils.Drawing.FooterCellInfoArgs).DisplayText, bounds)
            End Using
            e.Handled = True

        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Grid_RepositoryItems"
    Private Sub GV_List_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles GV_List.CustomRowCellEdit

        Try

            ' Only "Τύπος Ανανέωσης" cells get a different editor; every other column returns and
            ' keeps its default editor.
            Select Case e.Column.FieldName

                Case "Τύπος Ανανέωσης"

                    ' Cells in the row with this special handle are left alone, and so are values
                    ' other than the three listed ones, which keep the column's own editor.
                    If e.RowHandle <> -2147483647 Then
                        If e.CellValue IsNot Nothing Then

                            ' The editor is swapped per cell according to the cell's text, so each
                            ' type can have its own look while the underlying value is the same.
                            Select Case e.CellValue.ToString
                                Case "Ανανέωση"
                                    e.RepositoryItem = TextEdit_Ananewsh
                                Case "Επέκταση"
                                    e.RepositoryItem = TextEdit_Epektash
                                Case "Πίστωση"
                                    e.RepositoryItem = TextEdit_Pistwsh

                            End Select

                        End If
                    End If

                    Exit Select

                Case Else

                    Exit Sub

            End Select


        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Grid_RowCell_Style"
    Private Sub GV_List_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_List.RowCellStyle

        Try

            ' Colours only the "Τύπος Ανανέωσης" column, one background per type. A Nothing cell
            ' value makes ToString throw, and the empty Catch then leaves that cell with its
            ' default look.
            Select Case e.Column.FieldName

                Case "Τύπος Ανανέωσης"

                    If e.RowHandle <> -2147483647 Then
                        Select Case e.Column.FieldName
                            Case "Τύπος Ανανέωσης"
                                Select Case e.CellValue.ToString
                                    Case "Ανανέωση"
                                        e.Appearance.BackColor = Color.Plum
                                    Case "Επέκταση"
                                        e.Appearance.BackColor = Color.MediumSpringGreen
                                    Case "Πίστωση"
                                        e.Appearance.BackColor = Color.Orange
                                End Select
                        End Select
                    End If

                    Exit Select

                Case Else

                    Exit Sub

            End Select

        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Functions_Menu_Copy_Paste"

    ''' <summary>
    ''' Keeps two things in step: the field that sets the menu's check state and the clipboard
    ''' option that CopyColumnHeaders reads when copying.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            ' If the focused view is not a BandedGridView, TryCast yields Nothing and the
            ' exception that follows is shown through the message box in the Catch.
            Dim View_Target As GridView = TryCast(Grid_List.FocusedView, BandedGridView)
            ' PlainText copies only the cell text; the formatted handler below copies with the
            ' grid's formatting instead. The mode is set on every click, so the last one used
            ' stays on the view.
            View_Target.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            View_Target.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." + Chr(13) + Chr(10) + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View_Target As GridView = TryCast(Grid_List.FocusedView, BandedGridView)
            View_Target.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            View_Target.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." + Chr(13) + Chr(10) + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Functions_Form"

    ''' <summary>
    ''' Sets up the edit panel for the selected type. Each branch sets the quantity range before any
    ''' quantity is assigned, so the new value falls inside the range that applies.
    ''' </summary>
    Private Sub Combo_Typos_Ananewshs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Typos_Ananewshs.SelectedIndexChanged

        Select Case Combo_Typos_Ananewshs.Text

            Case "Ανανέωση"

                BTN_Epanafora_Periodou.Enabled = True
                SPIN_Xronos_Periodou.Enabled = True
                COMBO_Typos_Periodou.Enabled = True

                SPIN_Posothta.Properties.MinValue = 1
                SPIN_Posothta.Properties.MaxValue = 9999

                ' Copies the stored period back into the spin and combo, which fires their change
                ' handlers and so recalculates the end date and any prices not set by hand.
                BTN_Epanafora_Periodou.PerformClick()

                ' Editing a record with exactly one row in the "Ananewsh" table restores its saved
                ' start date and quantity. Otherwise the values come from Fr_Calc_Hm_Enarkshs and
                ' Fr_Find_Last_Posothta.
                If Do_Edit = True AndAlso TMP_DataSet.Tables.Contains("Ananewsh") AndAlso TMP_DataSet.Tables("Ananewsh").Rows.Count = 1 Then
                    DT_Enarkshs.DateTime = CType(TMP_DataSet.Tables("Ananewsh").Rows(0)("Ημερομηνία Ανανέωσης"), Date)
                    SPIN_Posothta.Value = CType(TMP_DataSet.Tables("Ananewsh").Rows(0)("Ποσότητα"), Integer)
                Else

                    DT_Enarkshs.DateTime = Fr_Calc_Hm_Enarkshs()
                    SPIN_Posothta.Value = Fr_Find_Last_Posothta()

                End If

                Exit Select

            Case "Επέκταση"

                BTN_Epanafora_Periodou.Enabled = False
                SPIN_Xronos_Periodou.Enabled = False
                COMBO_Typos_Periodou.Enabled = False

                SPIN_Posothta.Properties.MinValue = 1
                SPIN_Posothta.Properties.MaxValue = 999

                ' For a new record the end date is carried over from the previous one and the
                ' start date is now; when editing, the loaded values stay.
                If Do_Edit = False Then

                    DT_Lhkshs.DateTime = DT_Lhkshs_Prev.DateTime
                    DT_Enarkshs.DateTime = Now
                    SPIN_Posothta.EditValue = 1

                End If

                Exit Select

            Case "Πίστωση"

                BTN_Epanafora_Periodou.Enabled = False
                SPIN_Xronos_Periodou.Enabled = False
                COMBO_Typos_Periodou.Enabled = False

                ' Allows only negative amounts, no larger than the last quantity. For example, if
                ' Fr_Find_Last_Posothta returns 12, the range is -12 to -1 and a new record starts
                ' at -1.
                SPIN_Posothta.Properties.MinValue = Fr_Find_Last_Posothta() * (-1)
                SPIN_Posothta.Properties.MaxValue = (-1)

                If Do_Edit = False Then

                    DT_Lhkshs.DateTime = DT_Lhkshs_Prev.DateTime
                    DT_Enarkshs.DateTime = Now
                    SPIN_Posothta.Value = (-1)

                End If

                Exit Select

        End Select

    End Sub

    Private Sub BTN_Epanafora_Periodou_Click(sender As Object, e As EventArgs) Handles BTN_Epanafora_Periodou.Click
        ' Text that is not numeric becomes 0 rather than raising an error.
        SPIN_Xronos_Periodou.Value = If(IsNumeric(TXT_Xronos_Periodou.Text), CType(TXT_Xronos_Periodou.Text, Integer), 0)
        COMBO_Typos_Periodou.EditValue = TXT_Typos_Periodou.EditValue
    End Sub

    Private Sub SPIN_Xronos_Periodou_EditValueChanged(sender As Object, e As EventArgs) Handles SPIN_Xronos_Periodou.EditValueChanged

        Fr_Ypologismos_Hm_Lhkshs()

        ' Prices are recalculated only when their source is not "Ελεύθερη", the choice that leaves
        ' the price spin editable; a price typed by hand is never overwritten here.
        If Combo_Timh_Agoras_From.EditValue.ToString <> "Ελεύθερη" Then Fr_Ypologismos_Timhs_Agoras()
        If Combo_Timh_Pwlhshs_From.EditValue.ToString <> "Ελεύθερη" Then Fr_Ypologismos_Timhs_Pwlhshs()

    End Sub

    Private Sub COMBO_Typos_Periodou_SelectedIndexChanged(sender As Object, e As EventArgs) Handles COMBO_Typos_Periodou.SelectedIndexChanged

        Fr_Ypologismos_Hm_Lhkshs()

        If Combo_Timh_Agoras_From.EditValue.ToString <> "Ελεύθερη" Then Fr_Ypologismos_Timhs_Agoras()
        If Combo_Timh_Pwlhshs_From.EditValue.ToString <> "Ελεύθερη" Then Fr_Ypologismos_Timhs_Pwlhshs()

    End Sub

    Private Sub BTN_Epanafora_Hm_Enarkshs_Click(sender As Object, e As EventArgs) Handles BTN_Epanafora_Hm_Enarkshs.Click

        Try

            If Combo_Typos_Ananewshs.EditValue IsNot Nothing Then

                ' Sets the start date to the day after a reference date: the previous end date for
                ' "Ανανέωση", the previous start date for the other two types. Nothing happens
                ' when the reference holds no date.
                Select Case Combo_Typos_Ananewshs.EditValue.ToString

                    Case "Ανανέωση"

                        If DT_Lhkshs_Prev.EditValue IsNot Nothing Then
                            If IsDate(DT_Lhkshs_Prev.EditValue) Then
                                DT_Enarkshs.DateTime = DT_Lhkshs_Prev.DateTime.AddDays(1)
                            End If
                        End If

                        Exit Select

                    Case "Επέκταση"

                        If DT_Enarkshs_Prev.EditValue IsNot Nothing Then
                            If IsDate(DT_Enarkshs_Prev.EditValue) Then
                                DT_Enarkshs.DateTime = DT_Enarkshs_Prev.DateTime.AddDays(1)
                            End If
                        End If

                        Exit Select

                    Case "Πίστωση"

                        If DT_Enarkshs_Prev.EditValue IsNot Nothing Then
                            If IsDate(DT_Enarkshs_Prev.EditValue) Then
                                DT_Enarkshs.DateTime = DT_Enarkshs_Prev.DateTime.AddDays(1)
                            End If
                        End If

                        Exit Select

                End Select

            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub DT_Enarkshs_EditValueChanged(sender As Object, e As EventArgs) Handles DT_Enarkshs.EditValueChanged

        Try


            If Combo_Typos_Ananewshs.EditValue IsNot Nothing Then

                Select Case Combo_Typos_Ananewshs.EditValue.ToString

                    ' A renewal must start after the previous end date. Setting the date here
                    ' raises this handler again, and the corrected value passes the check the
                    ' second time.
                    Case "Ανανέωση"

                        If IsDate(DT_Lhkshs_Prev.EditValue) Then
                            If DT_Lhkshs_Prev.DateOnly >= DT_Enarkshs.DateOnly Then
                                XtraMessageBox.Show("Η [Ημερομηνία Έναρξης] δεν μπορεί να είναι προγενέστερη της [Ημερομηνίας Λήξης] της προηγούμενης άνανέωσης." & Chr(13) + Chr(10) & "Θα οριστεί αυτόματα η σωστή Ημερομηνία Έναρξης", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                DT_Enarkshs.DateTime = DT_Lhkshs_Prev.DateTime.AddDays(1)
                            End If
                        End If
                        Exit Select

                    ' Extension and credit must start strictly between the previous start and the
                    ' previous end. Too early is moved to the day after the previous start; at or
                    ' after the end is moved to the day before the end. The second check runs
                    ' after the first, so a date moved by the first is checked again.
                    Case "Επέκταση", "Πίστωση"

                        If DT_Enarkshs.DateOnly <= DT_Enarkshs_Prev.DateOnly Then
                            XtraMessageBox.Show("Η [Ημερομηνία Έναρξης] δεν μπορεί να είναι ίδια ή προγενέστερη της έναρξης της τελευταίας ανανέωσης." & Chr(13) + Chr(10) & "Θα οριστεί αυτόματα η πιο μακρινή αποδεκτή ημερομηνία.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DT_Enarkshs.DateTime = DT_Enarkshs_Prev.DateTime.AddDays(1)
                        End If

                        If DT_Enarkshs.DateOnly >= DT_Lhkshs_Prev.DateOnly Then
                            XtraMessageBox.Show("Η [Hμερομηνία 'Εναρξης] δεν μπορεί να είναι ίδια ή μεταγενέστερη της λήξης ανανέωσης." & Chr(13) + Chr(10) & "Θα οριστεί αυτόματα η πιο μακρινή αποδεκτή ημερομηνία.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DT_Enarkshs.DateTime = DT_Lhkshs_Prev.DateTime.AddDays(-1)
                        End If
                        Exit Select

                    Case Else

                        Exit Select

                End Select

            End If


            ' When the checkbox is ticked, the unit cost is read for this service and for the year
            ' of the start date; an empty or non-numeric result becomes 0.
            If CHK_Katakermatismos.Checked Then

                Dim sql_str_1 As String
                Dim tmp_Var As String

                sql_str_1 = "SELECT
                        CAST(IFNULL(kostos_tem, 0) AS DECIMAL(7,2))
                    FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous AS `Times_Agoras`
                    LEFT JOIN [DEM_DB].m0_syndromes_eidh_katakermatismou        AS `Eidh_K`         ON Times_Agoras.nr01_Eidous = Eidh_k.nr01
                    LEFT JOIN [DEM_DB].m0_syndromes_yphresies                   AS `Yphresies`      ON Eidh_k.nr01              = Yphresies.nr01_eidous_katakermatismou
                    WHERE Yphresies.nr01 = '" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(TXT_Yphresia_ID.Text) & "'
                      AND etos = '" & DT_Enarkshs.DateTime.ToString("yyyy") & "'"

                tmp_Var = RETURN_SINGLE_VALUE(sql_str_1)

                ' Assigning here fires Spin_Stoixeia_Tim_Agoras_EditValueChanged, which
                ' recalculates the purchase price while the checkbox is ticked.
                Spin_Stoixeia_Tim_Agoras.EditValue = If(IsNumeric(tmp_Var), CType(tmp_Var, Double), 0)

            End If

            ' Runs after any correction above, so the end date is always based on the final start
            ' date.
            Fr_Ypologismos_Hm_Lhkshs()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (DT_Enarkshs_EditValueChanged)." + Chr(13) + Chr(10) + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Combo_Timh_Agoras_From_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Timh_Agoras_From.EditValueChanged

        ' "Ελεύθερη" unlocks the price spin for typing; the two other sources lock it.
        ' Fr_Ypologismos_Timhs_Agoras then runs in every case.
        Select Case Combo_Timh_Agoras_From.EditValue.ToString

            Case "Από Συνδρομή", "Από Ανανέωση"

                SPIN_Timh_Agoras.ReadOnly = True

            Case "Ελεύθερη"

                SPIN_Timh_Agoras.ReadOnly = False

        End Select

        Fr_Ypologismos_Timhs_Agoras()

    End Sub

    Private Sub Spin_Stoixeia_Tim_Agoras_EditValueChanged(sender As Object, e As EventArgs) Handles Spin_Stoixeia_Tim_Agoras.EditValueChanged
        If CHK_Katakermatismos.Checked Then
            Fr_Ypologismos_Timhs_Agoras()
        End If
    End Sub
    Private Sub SPIN_Timh_Agoras_EditValueChanged(sender As Object, e As EventArgs) Handles SPIN_Timh_Agoras.EditValueChanged
        ' The purchase total is not rounded, while the sale total below is rounded to two
        ' decimals.
        SPIN_Synolo_Agoras.Value = SPIN_Timh_Agoras.Value * SPIN_Posothta.Value
    End Sub

    Private Sub Combo_Timh_Pwlhshs_From_EditValueChanged(sender As Object, e As EventArgs) Handles Combo_Timh_Pwlhshs_From.EditValueChanged

        Select Case Combo_Timh_Pwlhshs_From.EditValue.ToString

            Case "Από Συνδρομή", "Από Ανανέωση"

                SPIN_Timh_Pwlhshs.ReadOnly = True

            Case "Ελεύθερη"

                SPIN_Timh_Pwlhshs.ReadOnly = False

        End Select

        Fr_Ypologismos_Timhs_Pwlhshs()

    End Sub
    Private Sub SPIN_Timh_Pwlhshs_EditValueChanged(sender As Object, e As EventArgs) Handles SPIN_Timh_Pwlhshs.EditValueChanged

        ' Every change to the sale total is followed by Ypologismos_Ekptwshs, so the discount
        ' fields stay in step with price and quantity.
        SPIN_Synolo_Pwlhshs.Value = Math.Round(SPIN_Timh_Pwlhshs.Value * SPIN_Posothta.Value, 2)

        Ypologismos_Ekptwshs()

    End Sub

    Private Sub SPIN_Posothta_EditValueChanged(sender As Object, e As EventArgs) Handles SPIN_Posothta.EditValueChanged

        ' The quantity feeds both totals, so both are recomputed together with the discount.
        SPIN_Synolo_Agoras.Value = SPIN_Timh_Agoras.Value * SPIN_Posothta.Value
        SPIN_Synolo_Pwlhshs.Value = Math.Round(SPIN_Timh_Pwlhshs.Value * SPIN_Posothta.Value, 2)

        Ypologismos_Ekptwshs()

    End Sub

    ''' <summary>
    ''' Compares the sale price with the reference sale price in Spin_Stoixeia_Tim_Pwlhshs. When the
    ''' price is at or above the reference, both results are zero.
    ''' </summary>
    Private Sub Ypologismos_Ekptwshs()

        Dim Spin_Stoixeia_Tim_Pwlhshs_Value As Decimal = Spin_Stoixeia_Tim_Pwlhshs.Value
        Dim tmp_Timh_Pwlhshs As Decimal = SPIN_Timh_Pwlhshs.Value

        If tmp_Timh_Pwlhshs < Spin_Stoixeia_Tim_Pwlhshs_Value Then

            ' Percent below the reference, rounded to three decimals. For example, a reference of
            ' 30 and a price of 20 give 100 - 66.6666… = 33.333.
            Pososto_Ekptwshs = Math.Round(100 - ((tmp_Timh_Pwlhshs / Spin_Stoixeia_Tim_Pwlhshs_Value) * 100), 3)

            ' Total at the reference price after the rounded discount. With the figures above and
            ' a quantity of 12, that is 30 × 12 × 66.667 / 100 = 240.0012. Abs makes negative
            ' credit quantities give the same amount.
            Dim tmp_Var_0 As Decimal = (((Spin_Stoixeia_Tim_Pwlhshs_Value * Math.Abs(SPIN_Posothta.Value)) * (100 - Pososto_Ekptwshs)) / 100)
            ' Actual total minus that figure, so the result holds the difference caused by
            ' rounding the percent. In the example, 20 × 12 − 240.0012 = −0.0012, which rounds to
            ' −0.001.
            Epipleon_Aksia = Math.Round(((tmp_Timh_Pwlhshs * Math.Abs(SPIN_Posothta.Value)) - tmp_Var_0), 3)

        Else

            Pososto_Ekptwshs = 0
            Epipleon_Aksia = 0

        End If

    End Sub
#End Region

End Class
