' Lets the user keep named row filters for this form's grid and export the grid to Excel, Word or
' PDF. Saved filters live in a settings table, keyed by user, form name and type 'Filter'.
' Fr_Load_Row_Filters reloads them into the shared "Filters" table of TMP_DataSet, which backs the
' lookup editor. Picking an entry copies its stored filter string into GV_List.ActiveFilterString.
' The save, update, rename and delete handlers each write to the table and then call
' Fr_Load_Row_Filters, and only after that set the lookup's key, because the key must already be
' in the reloaded data source. The custom-draw handlers serve both GV_List and GV_Eidikoi_Kwdikoi.
Imports System.ComponentModel

Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.Utils.Gesture
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Localization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.Spreadsheet
Imports MySql.Data.MySqlClient

Partial Public Class Eidikoi_Kwdikoi_Eidwn
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Functions - Procedures "

    ''' <summary>
    ''' Rebuilds the filter list. The first row is a fixed entry with key '-1', the "[Χωρίς Φίλτρο]"
    ''' name and an empty Filter string, so choosing it clears the grid filter. The saved rows for
    ''' the current user and this form's Name follow it through the UNION.
    ''' </summary>
    Private Sub Fr_Load_Row_Filters()

        Try

            Dim SQL_Query As String

            SQL_Query = "SELECT
					'-1'                AS `Κωδ.`,
					'[Χωρίς Φίλτρο]'    AS `Όνομα Φίλτρου`,
					''                  AS `Filter`
				UNION SELECT
                    nr01                AS 'Κωδ.',
                    name                AS `Όνομα Φίλτρου`,
                    Value               AS `Filter`
                FROM [DEM_DB].m0_settings_layout_filters
                WHERE Type = 'Filter'
                  AND User = '" & EscapeSTR(MainForm.Username) & "'
                  AND Form_Name = '" & Me.Name & "'"

            ' DataSet.Tables.Add throws if a table with the same name is already present, so the
            ' previous "Filters" table is removed first. Later lookups by Tables("Filters") rely
            ' on RETURN_TABLE naming the new table that way.
            If TMP_DataSet.Tables.Contains("Filters") Then
                TMP_DataSet.Tables.Remove("Filters")
            End If
            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Query, "Filters"))

            ' The lookup shows the name, keys on Κωδ., and keeps the hidden Filter column for the
            ' handlers that read the filter string by key.
            With REP_LUE_Row_Filter
                .DisplayMember = "Όνομα Φίλτρου"
                .ValueMember = "Κωδ."
                .DataSource = TMP_DataSet.Tables("Filters")

                ' PopulateColumns builds the columns from the data source just assigned. Only
                ' after it do Columns("Κωδ.") and Columns("Filter") exist to be sized or hidden.
                .PopulateColumns()
                ' Typing in the lookup searches the second column, the filter name.
                .AutoSearchColumnIndex = 1   'Όνομα Φίλτρου

                .Columns("Κωδ.").Width = 15
                .Columns("Filter").Visible = False
            End With

            ' Every reload leaves the lookup with no selection. If a value was set, this raises
            ' EditValueChanged, which clears the grid filter. Callers that want a filter kept
            ' selected must set the key again after the call.
            LUE_Row_Filter.EditValue = Nothing

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Row_Filters)." + vbNewLine +
                                "Σφάλμα: " + ex.Message +
                                " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                Windows.Forms.MessageBoxButtons.OK,
                                Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region " Events Area "

    ''' <summary>
    ''' Shows or hides the filter tools with the toggle. Unchecking clears the column filters but
    ''' leaves the lookup's selection in place. That is why checking again reapplies the selected
    ''' filter's stored string.
    ''' </summary>
    Private Sub Chk_Show_Row_Filters_CheckedChanged(ByVal sender As System.Object, ByVal e As ItemClickEventArgs) Handles Chk_Show_Row_Filters.CheckedChanged

        Try

            Select Case Chk_Show_Row_Filters.Checked

                Case True

                    LUE_Row_Filter.Visibility = BarItemVisibility.Always
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Always

                    'Ενεργοποίηση Φιλτραρίσματος
                    GV_List.OptionsCustomization.AllowFilter = True
                    GV_List.OptionsView.ShowAutoFilterRow = True

                    'Επαναφορά Φίλτρου
                    If LUE_Row_Filter.EditValue IsNot Nothing Then
                        ' Finds the lookup's source row for the selected key and reads its hidden
                        ' Filter column.
                        Dim DRV_Filter As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                        GV_List.ActiveFilterString = DRV_Filter.Item("Filter").ToString
                    End If

                Case False

                    'Απόκρυψη Φιλτραρίσματος
                    LUE_Row_Filter.Visibility = BarItemVisibility.Never
                    Pull_Down_Menu_Filters.Visibility = BarItemVisibility.Never

                    'Απενεργοποίηση Φιλτραρίσματος
                    GV_List.OptionsCustomization.AllowFilter = False
                    GV_List.OptionsView.ShowAutoFilterRow = False
                    ' Removes the active column filters so no hidden filtering stays on while the
                    ' filter tools are off.
                    GV_List.ClearColumnsFilter()

            End Select

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Chk_Show_Row_Filters_CheckedChanged)." + vbNewLine +
                                "Σφάλμα: " + ex.Message +
                    " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                Windows.Forms.MessageBoxButtons.OK,
                                Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the grid filter in step with the lookup. Nothing clears it, and any key applies that
    ''' row's stored string. For example, choosing the '-1' entry applies its empty Filter string,
    ''' which leaves the grid unfiltered.
    ''' </summary>
    Private Sub LUE_Row_Filter_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LUE_Row_Filter.EditValueChanged

        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                GV_List.ActiveFilterString = Nothing
            Else

                'REM Επαναφορά Φίλτρου

                Dim DRV_Filter As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
                GV_List.ActiveFilterString = DRV_Filter.Item("Filter").ToString

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (LUE_Row_Filter_EditValueChanged)." + vbNewLine +
                                "Σφάλμα: " + ex.Message +
                " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                Windows.Forms.MessageBoxButtons.OK,
                                Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Stores the grid's current filter under a name the user types.
    ''' </summary>
    Private Sub BTN_Save_Filter_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BTN_Save_Filter.ItemClick

        Try

            ' An empty ActiveFilterString means no filter is active, so there is nothing to save.
            If GV_List.ActiveFilterString.ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε ορίσει κανένα φίλτρο.", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The TextEdit is the editor hosted by the input box. The typed name comes back as the
            ' box's result.
            Dim Filter_Name As New TextEdit

            'Rem Create an XtraBaseArgs object
            Dim args As XtraInputBoxArgs = New XtraInputBoxArgs With
                {.Caption = "Νέο Φίλτρο", .Prompt = "Όνομα Φίλτρου:", .Editor = Filter_Name, .DefaultButtonIndex = 0}

            Dim Dialog_Result As Object = XtraInputBox.Show(args)

            ' A cancelled input box yields Nothing, so nothing is written.
            If Dialog_Result IsNot Nothing Then

                ' The name is cut to 50 characters by String_Limit before it is stored.
                Dialog_Result = String_Limit(Dialog_Result.ToString(), 50)

                ' The insert does not supply nr01. The new row's key is therefore only known after
                ' the list is reloaded, which is why the row is then found by its name.
                DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_settings_layout_filters (User, Form_Name, Type, Name, Value) VALUES (
'" & EscapeSTR(MainForm.Username) & "', 
'" & Me.Name & "', 
'Filter', 
'" & EscapeSTR(Dialog_Result.ToString) & "', 
'" & EscapeSTR(GV_List.ActiveFilterString) & "')")


                ' The reload must come before the search so the new row is in the Filters table.
                Call Fr_Load_Row_Filters()
                ' The new row is found by its name. If two saved filters share a name, the one
                ' with the highest key, the newest, is taken.
                Dim DRV_Filter As DataRowView = Newest_Filter_Row(TMP_DataSet.Tables("Filters"), Dialog_Result)
                ' Selecting the new key raises EditValueChanged, which applies the same filter
                ' string that was just saved.
                LUE_Row_Filter.EditValue = CULng(DRV_Filter.Item("Κωδ."))
                XtraMessageBox.Show("Το νέο φίλτρο αποθηκεύτηκε επιτυχώς.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Save_Filter_ItemClick)." + vbNewLine +
                                "Σφάλμα: " + ex.Message +
                                " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                Windows.Forms.MessageBoxButtons.OK,
                                Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the selected saved filter after the user confirms by its shown name.
    ''' </summary>
    Private Sub BTN_Delete_Filter_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BTN_Delete_Filter.ItemClick
        Try

            If LUE_Row_Filter.EditValue Is Nothing Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο προς διαγραφή", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The name shown in the confirmation comes from the lookup's source row for the
            ' selected key.
            Dim DRV_Filter As DataRowView = REP_LUE_Row_Filter.GetDataSourceRowByKeyValue(LUE_Row_Filter.EditValue)
            Dim Q_Filter_Name As String = DRV_Filter.Item("Όνομα Φίλτρου").ToString

            Dim Dr_Res As DialogResult = XtraMessageBox.Show("Θέλετε να διαγράψετε το φίλτρο [" + Q_Filter_Name + "] ?", "Μήνυμα Επιβεβαίωσης", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question)

            If Dr_Res = Windows.Forms.DialogResult.Yes Then

                ' The row is removed by its key, nr01, taken from the lookup's edit value.
                DATABASE_DELETE("DELETE FROM [DEM_DB].m0_settings_layout_filters WHERE nr01 = '" & LUE_Row_Filter.EditValue.ToString & "'")

                'Απενεργοποίηση Ενεργού Φίλτρου
                GV_List.ClearColumnsFilter()

                ' The reload drops the deleted row and resets the selection to Nothing.
                Call Fr_Load_Row_Filters()

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Delete_Filter_ItemClick)." + vbNewLine +
                                "Σφάλμα: " + ex.Message +
                                " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                Windows.Forms.MessageBoxButtons.OK,
                                Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the stored filter string of the selected entry with the grid's current filter. It
    ''' refuses when nothing is selected or the fixed '-1' entry is selected.
    ''' </summary>
    Private Sub BTN_Update_Filter_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BTN_Update_Filter.ItemClick

        Try

            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The key is captured before the reload, because Fr_Load_Row_Filters sets EditValue to
            ' Nothing.
            Dim Q_Filter_ID As String = LUE_Row_Filter.EditValue.ToString

            ' Only Value changes; the name, user and form of the row stay as they were.
            DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET value = '" & EscapeSTR(GV_List.ActiveFilterString) & "' WHERE nr01 = '" & Q_Filter_ID & "'")

            Call Fr_Load_Row_Filters()
            ' The saved key is selected again after the reload, converted with CULng rather than
            ' left as a string. Setting it raises EditValueChanged, which reapplies the updated
            ' string to the grid.
            LUE_Row_Filter.EditValue = CULng(Q_Filter_ID)

            XtraMessageBox.Show("Ολοκληρώθηκε η ενημέρωση του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Update_Filter_ItemClick)." + vbNewLine +
                                "Σφάλμα: " + ex.Message +
                                " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος",
                                Windows.Forms.MessageBoxButtons.OK,
                                Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Renames the selected entry, with the same checks and key capture as the update handler.
    ''' </summary>
    Private Sub BTN_Rename_Filter_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BTN_Rename_Filter.ItemClick
        Try

            If LUE_Row_Filter.EditValue Is Nothing OrElse LUE_Row_Filter.EditValue.ToString = "-1" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει φίλτρο.", "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim Q_Filter_ID As String = LUE_Row_Filter.EditValue.ToString

            Dim Filter_Name As New TextEdit

            'Rem Create an XtraBaseArgs object
            Dim args As XtraInputBoxArgs = New XtraInputBoxArgs With
                  {.Caption = "Μετονομασία Φίλτρου", .Prompt = "Νέο Όνομα Φίλτρου:", .Editor = Filter_Name, .DefaultButtonIndex = 0}

            Dim Dialog_Result As Object = XtraInputBox.Show(args)

            If Dialog_Result IsNot Nothing Then

                ' The new name is limited to 50 characters, as when a filter is saved.
                Dialog_Result = String_Limit(Dialog_Result.ToString(), 50)

                ' Only Name changes, so the stored filter string and the key stay the same.
                DATABASE_UPDATE("UPDATE [DEM_DB].m0_settings_layout_filters SET Name = '" + EscapeSTR(Dialog_Result.ToString) + "' WHERE nr01 = '" & Q_Filter_ID & "'")

                Call Fr_Load_Row_Filters()
                ' Reselecting the kept key shows the new name and reapplies the unchanged filter
                ' through EditValueChanged.
                LUE_Row_Filter.EditValue = CULng(Q_Filter_ID)

                XtraMessageBox.Show("Ολοκληρώθηκε η μετονομασία του επιλεγμένου φίλτρου.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Rename_Filter_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the whole Grid_List control to an .xlsx file. Unlike the Word and PDF handlers,
    ''' which export only GV_List, this export covers every view of the control.
    ''' </summary>
    Private Sub BTN_Export_XLS_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BTN_Export_XLS.ItemClick

        Try

            ' With no data source bound there is nothing to export, so the handler stops.
            If (Me.GV_List.DataSource) Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Msg As New MessageControl

            ' More than one view means child lists are present. A dialog hosting Msg then asks how
            ' to export, and any answer other than OK cancels the export.
            If Grid_List.Views.Count > 1 Then

                ' This look-and-feel object, with the Bezier skin, is used only for the dialog.
                Dim PS As New UserLookAndFeel(Me)

                PS.SetSkinStyle(SkinStyle.Bezier)

                Select Case XtraDialog.Show(PS, Msg, "Εντοπίστηκαν Θυγατρικές Λίστες", Windows.Forms.MessageBoxButtons.OKCancel)
                    Case Windows.Forms.DialogResult.OK

                    Case Else
                        Exit Sub
                End Select

            End If

            Dim Save_Folder As New XtraSaveFileDialog() With {.Filter = "Excel Documents (.xlsx)|*.xlsx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}

            If Save_Folder.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim Excel_Options As New XlsxExportOptions() With {.SheetName = "Δεδομένα Λίστας"}

                ' Msg.RDG_Value "1" picks DataAware export, and any other value picks WYSIWYG.
                ' DefaultExportType is a static setting, so the choice stays in effect for later
                ' exports in the same process.
                Select Case Msg.RDG_Value

                    Case "1"
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                    Case Else
                        DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG

                End Select

                'Rem Export To XLS
                Grid_List.ExportToXlsx(Save_Folder.FileName, Excel_Options)

                ' The open-file offer is made only if Check_File_Exists confirms the export wrote
                ' the file.
                If Check_File_Exists(Save_Folder.FileName) Then

                    Dim Dialog_Result As DialogResult = XtraMessageBox.Show("Επιτυχής εξαγωγή δεδομένων." + vbNewLine +
                                                                "Θέλετε να ανοίξετε το αρχείο ?",
                                                                "Μήνυμα Επιβεβαίωσης",
                                                                Windows.Forms.MessageBoxButtons.YesNo,
                                                                Windows.Forms.MessageBoxIcon.Question)


                    If Dialog_Result = Windows.Forms.DialogResult.Yes Then
                        ' The path is wrapped in double quotes, so a name with spaces reaches
                        ' Process.Start whole. The file opens in its associated application.
                        Call Process.Start(Chr(34) + Save_Folder.FileName + Chr(34))
                    End If

                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine + vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Exports only GV_List to a single .docx file and keeps the grid's row heights in the
    ''' document.
    ''' </summary>
    Private Sub BTN_Export_DOC_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BTN_Export_DOC.ItemClick

        Try

            If (Me.GV_List.DataSource) Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Save_Folder As New XtraSaveFileDialog() With {.Filter = "Word Documents (.docx)|*.docx", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}

            If Save_Folder.ShowDialog() = Windows.Forms.DialogResult.OK Then

                'Rem Export To DOCX
                Dim Docx_Options As New DocxExportOptions() With {.ExportMode = DocxExportMode.SingleFile, .KeepRowHeight = True}
                GV_List.ExportToDocx(Save_Folder.FileName, Docx_Options)

                If Check_File_Exists(Save_Folder.FileName) Then

                    Dim Dialog_Result As DialogResult = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." + vbNewLine +
                                                                "Θέλετε να ανοίξετε το αρχείο ?",
                                                                "Μήνυμα Επιβεβαίωσης",
                                                                Windows.Forms.MessageBoxButtons.YesNo,
                                                                Windows.Forms.MessageBoxIcon.Question)


                    If Dialog_Result = Windows.Forms.DialogResult.Yes Then
                        Call Process.Start(Chr(34) + Save_Folder.FileName + Chr(34))
                    End If

                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine + vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Exports only GV_List to PDF with the default options. The save-then-offer-to-open steps
    ''' match the other exports.
    ''' </summary>
    Private Sub BTN_Export_PDF_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BTN_Export_PDF.ItemClick

        Try

            If (Me.GV_List.DataSource) Is Nothing Then
                XtraMessageBox.Show(Me, "Η λίστα είναι άδεια.", "Μήνυμα Ενημέρωσης", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Save_Folder As New XtraSaveFileDialog() With {.Filter = "PDF Documents (.pdf)|*.pdf", .Title = "Αποθήκευση Αρχείου", .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)}

            If Save_Folder.ShowDialog() = Windows.Forms.DialogResult.OK Then

                'Rem Export To PDF
                GV_List.ExportToPdf(Save_Folder.FileName)

                If Check_File_Exists(Save_Folder.FileName) Then

                    Dim Dialog_Result As DialogResult = XtraMessageBox.Show(Me, "Επιτυχής εξαγωγή δεδομένων." + vbNewLine +
                                                                                "Θέλετε να ανοίξετε το αρχείο ?",
                                                                                "Μήνυμα Επιβεβαίωσης",
                                                                                Windows.Forms.MessageBoxButtons.YesNo,
                                                                                Windows.Forms.MessageBoxIcon.Question)


                    If Dialog_Result = Windows.Forms.DialogResult.Yes Then
                        Call Process.Start(Chr(34) + Save_Folder.FileName + Chr(34))
                    End If

                End If

            End If

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Σφάλμα κατά την εξαγωγή δεδομένων." & vbNewLine + vbNewLine &
                                "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' When the ribbon's customization menu opens on a Quick Access Toolbar item, hides the menu
    ''' entry whose caption matches the localized "minimize ribbon" string. Comparing against
    ''' BarLocalizer.Active keeps the match correct under whatever localization is active. Errors
    ''' are ignored so the menu still opens.
    ''' </summary>
    Private Sub RibbonControl1_ShowCustomizationMenu(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonCustomizationMenuEventArgs) Handles RibbonControl1.ShowCustomizationMenu

        Try

            If e.HitInfo.HitTest = DevExpress.XtraBars.Ribbon.ViewInfo.RibbonHitTest.QatItem Then
                For Each link As BarItemLink In e.CustomizationMenu.ItemLinks
                    link.Visible = link.Caption <> BarLocalizer.Active.GetLocalizedString(BarString.CustomizeMinimizeRibbon)
                Next link
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' In the customization form the band headers are repainted with the BackColor set on each
    ''' band's header appearance. Bands without a set colour keep the default drawing. Any exception
    ''' is swallowed so drawing goes on.
    ''' </summary>
    Private Sub GV_List_CustomDrawBandHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.BandedGrid.BandHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawBandHeader, GV_Eidikoi_Kwdikoi.CustomDrawBandHeader

        Try

            If (e.Info.CustomizationForm) AndAlso ((e.Band IsNot Nothing) And (e.Band.AppearanceHeader.BackColor <> Color.Empty)) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Does the same as the band-header handler, but for column headers shown in the customization
    ''' form.
    ''' </summary>
    Private Sub GV_List_CustomDrawColumnHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_List.CustomDrawColumnHeader, GV_Eidikoi_Kwdikoi.CustomDrawColumnHeader

        Try

            If (e.Info.CustomizationForm) AndAlso ((e.Column IsNot Nothing) And (e.Column.AppearanceHeader.BackColor <> Color.Empty)) Then
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shared by both views, so both filter panels get the same colours.
    ''' </summary>
    Private Sub GV_List_CustomDrawFilterPanel(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomDrawObjectEventArgs) Handles GV_List.CustomDrawFilterPanel, GV_Eidikoi_Kwdikoi.CustomDrawFilterPanel
        ' The filter panel shows only while the list is filtered; these colours make that stand out.
        e.Appearance.BackColor = Color.LightYellow
        e.Appearance.ForeColor = Color.Blue
    End Sub

#End Region

End Class
