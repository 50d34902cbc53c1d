' Handles editing of the GV_List grid. It fills an unbound image column from database images
' cached per item code, checks each edited cell against lookup lists and database size and range
' limits, and records accepted changes. An edit passes through three handlers in order.
' CellValueChanging saves the cell's old raw and formatted text into Old_Cell_Value and
' Old_Cell_Value_Formated. ValidatingEditor may reject the value or swap typed display text for
' its lookup code. CellValueChanged compares against the saved old value, copies lookup codes into
' their companion code columns and passes old and new values to Add_To_Dictionary. Context-menu
' handlers copy grid data to the clipboard as plain, formatted or HTML text.
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Export
Imports DevExpress.XtraGrid

Partial Public Class Eidh_Texn_Xar
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Dataset DEcleration "
#End Region
    ' USA Culture Info

#Region " Dictionaries Decleration "
#End Region

#Region " Clipboard Variables "
#End Region

    ' Undo Variables

    ' Validation Variables

#Region " Image Dictionary "
#End Region

#Region " ReposotioryItemGridLookUpEdit For Columns "
#End Region

#Region " 1  Form Events - GV_List "
    ''' <summary>
    ''' Supplies values only for the unbound "Εικόνα" column, and only on reads (IsGetData). The
    ''' row's "ΜΚ" value keys both the database query and the Dic_Images cache, so each item's
    ''' picture is loaded and decoded once and later paints reuse the cached Image.
    ''' </summary>
    Private Sub GV_List_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles GV_List.CustomUnboundColumnData
        Select Case True
            Case {"Εικόνα"}.Contains(e.Column.FieldName)
                If e.IsGetData Then
                    Try
                        Dim ITM_CODE As String = GV_List.GetListSourceRowCellValue(e.ListSourceRowIndex, "ΜΚ").ToString

                        If Not Dic_Images.ContainsKey(ITM_CODE) Then

                            ' Backslashes and single quotes in the code are doubled before the
                            ' code is placed inside the quoted SQL literal, e.g. O'B becomes O''B.
                            Dim TMP_MM_IO As System.IO.MemoryStream = Load_Image_From_Gallery(RETURN_SINGLE_VALUE_LONG("SELECT nr01_image FROM [DEM_DB].m0_image_apothikhs WHERE nr01_i00 = '" & ITM_CODE.Replace("\", "\\").Replace("'", "''") & "'"))
                            ' When the query yields no stream nothing is cached, so an item
                            ' without a picture is queried again every time its cell is requested,
                            ' and the cell stays empty.
                            If TMP_MM_IO IsNot Nothing Then
                                Dic_Images.Add(ITM_CODE, Image.FromStream(TMP_MM_IO))
                            End If
                        End If

                        If Dic_Images.ContainsKey(ITM_CODE) Then
                            e.Value = Dic_Images(ITM_CODE)
                        End If

                    Catch ex As Exception
                        ' Failures such as a missing ΜΚ value or image bytes that Image.FromStream
                        ' cannot read are shown in a message box, and the cell is left without a
                        ' value.
                        XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (GV_List_CustomUnboundColumnData): " & vbCrLf & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs before the new value is committed, so GetRowCellValue still returns the old value. That
    ''' value is stored in the shared Old_Cell_Value fields for GV_List_CellValueChanged to compare
    ''' against and pass on in the change record. Rows with negative handles are skipped, and the
    ''' fields keep whatever they held.
    ''' </summary>
    Private Sub GV_List_CellValueChanging(sender As Object, e As CellValueChangedEventArgs) Handles GV_List.CellValueChanging
        If e.RowHandle >= 0 Then
            Select Case e.Column.DisplayFormat.FormatType
                Case FormatType.Numeric
                    ' Numeric columns keep the raw text plus the text produced by the column's own
                    ' display format string, e.g. 1234.5 with format "N2" gives the grouped value
                    ' with two decimals.
                    Old_Cell_Value = GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName).ToString
                    Old_Cell_Value_Formated = Format(GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName), e.Column.DisplayFormat.FormatString)
                Case Else
                    ' Other columns pass the raw text through the column's display-text
                    ' conversion, so a lookup column stores the shown description beside the key.
                    Old_Cell_Value = GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName).ToString
                    Old_Cell_Value_Formated = GV_List.GetDisplayTextByColumnValue(e.Column, Old_Cell_Value).ToString
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Checks an edited value before the grid accepts it. Setting e.Valid to False keeps the editor
    ''' open with e.ErrorText, and Fr_Error_Alert also reports the column and message. Lookup
    ''' columns may rewrite e.Value, turning typed display text into the matching code so that the
    ''' key is what gets committed.
    ''' </summary>
    Private Sub GV_List_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GV_List.ValidatingEditor
        ' One-shot suppression: when the flag is set, this single validation is skipped and the
        ' flag is cleared, so the next edit is checked normally.
        If No_Need_To_Validate = True Then
            No_Need_To_Validate = False
            Exit Sub
        End If

        Dim is_Row_New As Boolean = False, TMP_Column As GridColumn
        Dim View As ColumnView = CType(sender, ColumnView)
        Dim Val_Tag As Validate_Tag
        ' Edit-form editing reports its own column through EditFormValidateEditorEventArgs.
        ' In-cell editing gives no column, so the focused column is used.
        TMP_Column = TryCast(e, EditFormValidateEditorEventArgs)?.Column

        If TMP_Column Is Nothing Then
            TMP_Column = View.FocusedColumn
        End If

        ' Only rows with non-negative handles are checked; for negative handles, such as the
        ' new-item row, any value passes.
        If View.FocusedRowHandle >= 0 Then
            ' The editor has already rejected the value by its own rules. Its message is reused
            ' when the event carries none, and the handler stops before the column checks.
            If e.Valid = False Then ' If Column validation with default restrictions
                If e.ErrorText = "" Then
                    e.ErrorText = GV_List.ActiveEditor.ErrorText
                End If
                Fr_Error_Alert("Λανθασμένη Τιμή", TMP_Column.FieldName, e.ErrorText)
                Exit Sub
            Else
                Try
                    Select Case TMP_Column.FieldName
                        Case "Προμηθευτής"
                            '########################## TAGS&Validations ##############################
                            Val_Tag = New Validate_Tag(TMP_Column.Tag.ToString)
                            ' A value that is already a key of the column's lookup editor returns
                            ' non-empty display text and passes. Otherwise the user may have typed
                            ' the display text, so the lookup's table is searched in the column of
                            ' the same name, and the found row's "Κωδικός" replaces e.Value; e.g.
                            ' typing a name listed under code 17 commits "17". Only when neither
                            ' matches is the value rejected.
                            is_Row_New = Col_Grid_LUE_Promhteyths.GetDisplayTextByKeyValue(e.Value.ToString) = ""

                            If is_Row_New Then
                                ' Quotes in the typed text are doubled for the DataTable.Select
                                ' filter. Select needs an equal match, and when several rows
                                ' match, the first row's code is used.
                                Dim Row_Rest As DataRow() = TMP_DataSet.Tables("Promhtheytes_Grid_REP").Select("[" & TMP_Column.FieldName & "] = '" & e.Value.ToString.Replace("'", "''") & "'")
                                If Row_Rest.Length > 0 Then
                                    is_Row_New = False
                                    e.Value = Row_Rest(0)("Κωδικός").ToString
                                End If
                            End If

                            If is_Row_New Then
                                e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν υπάρχει στην λίστα Προμηθευτών."
                            End If

                        Case "Κατασκευαστής"
                            ' Same key-or-display-text check as the case above, against the
                            ' Kataskeyasths_Grid_REP table.
                            is_Row_New = Col_Grid_LUE_Kataskeyasths.GetDisplayTextByKeyValue(e.Value.ToString) = ""

                            If is_Row_New Then
                                Dim Row_Rest As DataRow() = TMP_DataSet.Tables("Kataskeyasths_Grid_REP").Select("[" & TMP_Column.FieldName & "] = '" & e.Value.ToString.Replace("'", "''") & "'")
                                If Row_Rest.Length > 0 Then
                                    is_Row_New = False
                                    e.Value = Row_Rest(0)("Κωδικός").ToString
                                End If
                            End If

                            If is_Row_New Then
                                e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν υπάρχει στην λίστα Κατασκευαστών."
                            End If

                        Case "Τύπος Είδους"
                            is_Row_New = Col_Grid_LUE_Typos_Eidous.GetDisplayTextByKeyValue(e.Value.ToString) = ""

                            If is_Row_New Then
                                Dim Row_Rest As DataRow() = TMP_DataSet.Tables("Typos_Eidous_Grid_REP").Select("[" & TMP_Column.FieldName & "] = '" & e.Value.ToString.Replace("'", "''") & "'")
                                If Row_Rest.Length > 0 Then
                                    is_Row_New = False
                                    e.Value = Row_Rest(0)("Κωδικός").ToString
                                End If
                            End If

                            If is_Row_New Then
                                e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν υπάρχει στην λίστα Τύπων Ειδών."
                            End If

                        Case "Φ.Π.Α"
                            '########################## TAGS&Validations ##############################
                            Val_Tag = New Validate_Tag(TMP_Column.Tag.ToString)
                            is_Row_New = Col_Grid_LUE_FPA_Pososto.GetDisplayTextByKeyValue(e.Value.ToString) = ""

                            If is_Row_New Then
                                Dim Row_Rest As DataRow() = TMP_DataSet.Tables("fpa_Grid_REP").Select("[" & TMP_Column.FieldName & "] = '" & e.Value.ToString.Replace("'", "''") & "'")
                                If Row_Rest.Length > 0 Then
                                    is_Row_New = False
                                    e.Value = Row_Rest(0)("Κωδικός").ToString
                                End If
                            End If

                            If is_Row_New Then
                                e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν υπάρχει στην λίστα κατηγοριών Φ.Π.Α.."
                            End If

                        Case "Μονάδα Μέτρησης"
                            is_Row_New = Col_Grid_LUE_Mon_Metrhshs.GetDisplayTextByKeyValue(e.Value.ToString) = ""

                            If is_Row_New Then
                                Dim Row_Rest As DataRow() = TMP_DataSet.Tables("Monades_Metrhshs_Grid_REP").Select("[" & TMP_Column.FieldName & "] = '" & e.Value.ToString.Replace("'", "''") & "'")
                                If Row_Rest.Length > 0 Then
                                    is_Row_New = False
                                    e.Value = Row_Rest(0)("Κωδικός").ToString
                                End If
                            End If

                            If is_Row_New Then
                                e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν υπάρχει στην λίστα Μονάδων Μέτρησης."
                            End If

                        Case "Δευτερεύουσα Μονάδα Μέτρησης"
                            ' Checked against its own lookup editor and table, but the error text
                            ' is the same as for the "Μονάδα Μέτρησης" column.
                            is_Row_New = Col_Grid_LUE_Dey_Mon_Metrhshs.GetDisplayTextByKeyValue(e.Value.ToString) = ""

                            If is_Row_New Then
                                Dim Row_Rest As DataRow() = TMP_DataSet.Tables("Dey_Monades_Metrhshs_Grid_REP").Select("[" & TMP_Column.FieldName & "] = '" & e.Value.ToString.Replace("'", "''") & "'")
                                If Row_Rest.Length > 0 Then
                                    is_Row_New = False
                                    e.Value = Row_Rest(0)("Κωδικός").ToString
                                End If
                            End If

                            If is_Row_New Then
                                e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν υπάρχει στην λίστα Μονάδων Μέτρησης."
                            End If


                        ' Price and number columns accept only text that IsNumeric recognises, and
                        ' they reject values above 999999999.99; no lower limit is applied here.
                        Case "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)",
                             "Τιμή Αγοράς",
                             "Τιμή Υπερχονδρικής",
                             "Τιμή Χονδρικής",
                             "Τιμή Λιανικής",
                             "Αριθμός 1 (Ταξινόμηση B2B)"

                            ' Can Not add to Restrictions in fb(m0_xarakthristikas).
                            If IsNumeric(e.Value.ToString) Then
                                ' Control DataBase restriction limit
                                Dim Max_Value As Double = 999999999.99
                                ' Dots become commas before Convert.ToDecimal, which parses with
                                ' the current culture. Where the comma is the decimal separator,
                                ' "1000000000.5" reads as 1000000000,5, exceeds the limit and is
                                ' rejected, while "999999999.99" passes.
                                If Convert.ToDouble(Convert.ToDecimal(e.Value.ToString.Replace(".", ","))) > Max_Value Then
                                    is_Row_New = True
                                    e.ErrorText = "Η μέγιστη επιτρεπτή τιμή του πεδίου είναι [" & Max_Value.ToString("N2") & "]"
                                End If
                            Else
                                is_Row_New = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbCrLf & "Το πεδίο υποστηρίζει μόνο αριθμητικές τιμές (DataBase Restrictions)."
                            End If

                        ' These text columns allow up to 100 characters: exactly 100 passes, 101
                        ' fails.
                        Case "Περιγραφή",
                             "Δεύτερη Περιγραφή",
                             "Λεκτικό 1 (Κωδ. Amparex)",
                             "Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)",
                             "Λεκτικό 3 (GTIN)"
                            ' Can Not add to Restrictions in fb(m0_xarakthristikas).
                            If e.Value.ToString.Length > 100 Then
                                is_Row_New = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbCrLf & "Το πεδίο υποστηρίζει έως 100 χαρακτήρες (DataBase Restrictions)."
                            End If

                        ' These code columns allow up to 25 characters: 25 passes, 26 fails.
                        Case "Αντιστοιχία (Κωδ. Εργοστασίου)",
                             "Barcode"
                            ' Can Not add to Restrictions in fb(m0_xarakthristikas).
                            If e.Value.ToString.Length > 25 Then
                                is_Row_New = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbCrLf & "Το πεδίο υποστηρίζει έως 25 χαρακτήρες (DataBase Restrictions)."
                            End If

                        ' Flag columns accept only the texts "0" and "1". An accepted value leaves
                        ' the handler at once, skipping the shared rejection step below.
                        Case "Ενεργό",
                             "Παρακολουθεί Serial Number",
                             "Παρακολουθεί Παρτίδες",
                             "Λογικό 1 (Συμμετέχει στο B2B)",
                             "Λογικό 2"
                            ' Control DataBase restriction limit
                            If e.Value.ToString = "0" Or e.Value.ToString = "1" Then
                                Exit Sub
                            Else
                                is_Row_New = True
                                e.ErrorText = "Μη επιτρεπτή τιμή." & vbCrLf & "Οι τιμές πρέπει να είναι [0] ή [1]."
                            End If

                        Case Else
                            ' Any other column is looked up by its field name in the "Περιγραφή"
                            ' column of TX_Xarakthristika. The found row's Row_Index selects both
                            ' the lookup editor Col_Grid_LUE_TX(Row_Index) and the table
                            ' TX_Grid_REP_<Row_Index>; e.g. Row_Index 3 uses table TX_Grid_REP_3.
                            ' A column with no matching row is not checked at all.
                            Dim TMP_Row_Compare() As DataRow = TMP_DataSet.Tables("TX_Xarakthristika").Select("[Περιγραφή] = '" & TMP_Column.FieldName & "'")

                            If TMP_Row_Compare IsNot Nothing AndAlso TMP_Row_Compare.Length > 0 Then
                                Dim ROW_Index As Integer = CInt(TMP_Row_Compare(0)("Row_Index"))

                                is_Row_New = Col_Grid_LUE_TX(ROW_Index).GetDisplayTextByKeyValue(e.Value.ToString) = ""

                                If is_Row_New Then
                                    Dim Row_Rest As DataRow() = TMP_DataSet.Tables("TX_Grid_REP_" & ROW_Index.ToString).Select("[" & TMP_Column.FieldName & "] = '" & e.Value.ToString.Replace("'", "''") & "'")
                                    If Row_Rest.Length > 0 Then
                                        is_Row_New = False
                                        e.Value = Row_Rest(0)("Κωδικός").ToString
                                    End If
                                End If

                                If is_Row_New Then
                                    e.ErrorText = "Η τιμή [" & e.Value.ToString & "] δεν υπάρχει στις τιμές του Συγκριτικού Χαρακτηριστικού."
                                End If
                            End If
                    End Select

                    ' Shared rejection step for every case that set is_Row_New. A case that left
                    ' e.ErrorText empty gets a generic message, and the alert is shown once.
                    If is_Row_New Then
                        e.Valid = False
                        If e.ErrorText = "" Then
                            e.ErrorText = "Μη επιτρεπτή τιμή"
                        End If
                        Fr_Error_Alert("Λανθασμένη Τιμή", TMP_Column.FieldName, e.ErrorText)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ' An exception inside the column checks, such as a null e.Value or a table
                    ' name that does not exist, rejects the value with a generic message.
                    e.Valid = False
                    e.ErrorText = "Άγνωστο Σφάλμα (Cell Validation Error)"
                    Fr_Error_Alert("Λανθασμένη Τιμή", TMP_Column.FieldName, e.ErrorText)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs after a value is committed. Code columns are skipped because this handler writes them
    ''' itself through SetRowCellValue, which raises this event again. The creation and modification
    ''' columns are never recorded. Other columns are recorded only when the new text differs from
    ''' the Old_Cell_Value captured in GV_List_CellValueChanging.
    ''' </summary>
    Private Sub GV_List_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles GV_List.CellValueChanged
        Try

            If {"Κωδικός Προμηθευτή",
                "Κωδικός Φ.Π.Α",
                "Κωδικός Μονάδας Μέτρησης",
                "Κωδικός Δευτερεύουσας Μονάδας Μέτρησης",
                "Κωδικός Τύπου Είδους",
                "Κωδικός Κατασκευαστή"}.Contains(e.Column.FieldName) Then
                ' PASS
            ElseIf {"Περιγραφή Εικόνας", "Ημ. Καταχώρησης", "Χρήστης Καταχώρησης", "Ημ. Τελευταίας Τροποποίησης", "Χρήστης Τελευταίας Τροποποίησης"}.Contains(e.Column.FieldName) Then
                ' Non Changed Columns 
            Else
                '############## Validation #####################
                If Old_Cell_Value <> e.Value.ToString Then
                    ' The new value is built in the same two shapes as the old one: raw text for
                    ' storage and formatted text for display.
                    Dim TMP_ValueNotFormated, TMP_ValueFormated As String
                    TMP_ValueNotFormated = ""
                    TMP_ValueFormated = ""


                    Select Case e.Column.DisplayFormat.FormatType
                        Case FormatType.Numeric
                            ' Raw numeric text uses US culture so the decimal mark is a dot, e.g.
                            ' 12.5 becomes "12.5" whatever the UI culture. The formatted text uses
                            ' the column's display format.
                            TMP_ValueNotFormated = CDbl(e.Value).ToString(US_Culture.NumberFormat)
                            TMP_ValueFormated = Format(GV_List.GetRowCellValue(e.RowHandle, e.Column.FieldName), e.Column.DisplayFormat.FormatString)
                        Case Else
                            If e.Column.FieldName = "Συνοπτική Περιγραφή Gr" Then
                                ' For this HTML column, everything up to and including the first
                                ' ">" is dropped, a fixed marker comment is put in front, and
                                ' single quotes are escaped with a backslash. For example,
                                ' "<p>it's" becomes the marker followed by "it\'s". With no ">",
                                ' IndexOf gives -1, nothing is removed and the whole text is kept.
                                TMP_ValueNotFormated = "<!--Pegasus Html Memo -->" & e.Value.ToString.Remove(0, e.Value.ToString.IndexOf(">") + 1).Replace("'", "\'")
                                TMP_ValueFormated = TMP_ValueNotFormated
                            Else
                                TMP_ValueNotFormated = e.Value.ToString
                                TMP_ValueFormated = GV_List.GetDisplayTextByColumnValue(e.Column, TMP_ValueNotFormated).ToString
                            End If
                    End Select

                    ' After validation the lookup column holds the key, so the same value is
                    ' copied into the matching code column. That write re-enters this handler and
                    ' is skipped by the first branch.
                    If e.Column.FieldName = "Προμηθευτής" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Προμηθευτή"), e.Value.ToString)
                    End If

                    If e.Column.FieldName = "Φ.Π.Α" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Φ.Π.Α"), e.Value.ToString)
                    End If

                    If e.Column.FieldName = "Μονάδα Μέτρησης" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Μονάδας Μέτρησης"), e.Value.ToString)
                    End If

                    If e.Column.FieldName = "Δευτερεύουσα Μονάδα Μέτρησης" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Δευτερεύουσας Μονάδας Μέτρησης"), e.Value.ToString)
                    End If

                    If e.Column.FieldName = "Τύπος Είδους" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Τύπου Είδους"), e.Value.ToString)
                    End If

                    If e.Column.FieldName = "Κατασκευαστής" Then
                        GV_List.SetRowCellValue(e.RowHandle, GV_List.Columns("Κωδικός Κατασκευαστή"), e.Value.ToString)
                    End If

                    ' While an undo is replaying values, the change is not recorded again. Each
                    ' record carries the row handle, the row's "ΜΚ", the column name and Tag, and
                    ' the old and new values, both raw and formatted.
                    If Undo_Active = False Then
                        Add_To_Dictionary(e.RowHandle.ToString,
                                          GV_List.GetRowCellValue(e.RowHandle, "ΜΚ").ToString,
                                          e.Column.FieldName.ToString,
                                          e.Column.Tag.ToString,
                                          Old_Cell_Value,
                                          Old_Cell_Value_Formated,
                                          TMP_ValueNotFormated,
                                          TMP_ValueFormated)
                    End If
                End If
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (GV_List_CellValueChanged)." & vbCrLf & "Σφάλμα: " & ex.Message, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        Finally
            ' In Finally, so the changed-values counter shows Fr_dictionary.Count even when
            ' recording failed.
            TXT_Changed_Values.EditValue = Fr_dictionary.Count.ToString
        End Try
    End Sub
#End Region

#Region " 2  Form Events - Copy Headers ItemCheck "
    ''' <summary>
    ''' The checked state is kept in Copy_Headers_Enabled and applied to the grid option, so later
    ''' copies include or omit column headers.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        If TryCast(sender, DXMenuCheckItem).Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub
#End Region

#Region " 3  Form Events - Copy Methods "
    ''' <summary>
    ''' Sets the clipboard mode before copying, so CopyToClipboard writes the selected cells as
    ''' plain text.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            GV_List.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the plain-text copy, but in Formatted mode the copied data keeps the grid's cell
    ''' formatting.
    ''' </summary>
    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            GV_List.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            GV_List.CopyToClipboard()
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Copies only the focused row's "Συνοπτική Περιγραφή Gr" display text, placed on the clipboard
    ''' in HTML format. The grid's own copy is not used, and the mode is reset to Default for later
    ''' copies.
    ''' </summary>
    Private Sub OnCopy_HTMLText_ItemClick(sender As Object, e As EventArgs)
        Try
            GV_List.OptionsClipboard.ClipboardMode = ClipboardMode.Default
            Clipboard.SetData(DataFormats.Html, GV_List.GetRowCellDisplayText(GV_List.FocusedRowHandle, "Συνοπτική Περιγραφή Gr"))
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_HTMLText_ItemClick)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub
#End Region

End Class
