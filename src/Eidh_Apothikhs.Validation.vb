' Checks each cell edit in the GV_List grid before the grid accepts it, choosing the rule by the
' edited column's field name. Lookup columns accept either a key that the column's lookup editor
' knows or a display text found in a matching TMP_DataSet table, which is then swapped for that
' row's code. The subgroup, family and subfamily columns also check the chosen item's parent
' against the row's current parent code through a database query. Numeric, text and 0/1 columns
' get range, length or value checks. Any failure clears e.Valid and shows Fr_Error_Alert.
Imports System.IO.StringReader
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Paint
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.Pdf.Native.BouncyCastle.Asn1.X509
Imports System

Partial Public Class Eidh_Apothikhs
    Inherits DevExpress.XtraEditors.XtraForm

    '4. Repository Items Definitions

    Private Sub GV_List_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GV_List.ValidatingEditor

        ' The flag is used up here: it is reset before leaving, so it skips exactly one validation
        ' pass and every later edit is checked again.
        If No_Need_To_Validate Then
            No_Need_To_Validate = False
            Exit Sub
        End If

        Dim View As ColumnView = CType(sender, ColumnView)
        ' In edit-form mode the event arguments carry the column being edited. For inline edits
        ' TryCast yields Nothing, the ?. access stays Nothing, and If falls back to the view's
        ' focused column.
        Dim Col As GridColumn = If(TryCast(e, EditFormValidateEditorEventArgs)?.Column, View.FocusedColumn)
        Dim HasError As Boolean = False
        Dim sel() As DataRow

        ' A negative handle does not point to a data row, for example the new-item row or a group
        ' row, so no checks run there.
        If View.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        ' The editor has already rejected the value itself, for example because it could not be
        ' parsed. Its own error text is used when the event has none, and the column rules below
        ' are skipped.
        If e.Valid = False Then
            If e.ErrorText = "" Then
                e.ErrorText = GV_List.ActiveEditor.ErrorText
            End If
            Fr_Error_Alert("Λανθασμένη Τιμή", Col.FieldName, e.ErrorText)
            Exit Sub
        End If

        Try
            ' Each case sets HasError and, on failure, an ErrorText. The shared block after End
            ' Select turns HasError into e.Valid = False. Columns not listed here pass without
            ' checks.
            Select Case Col.FieldName
                '1. ΣΤΗΛΕΣ ΛΙΣΤΩΝ (Lookup Columns)
                Case "Προμηθευτής" '"Πρ." Combo Box Οθόνης
                    ' Lookup rule, repeated for each list column: GetDisplayTextByKeyValue returns
                    ' an empty string when the typed value is not a known key. The value is then
                    ' looked up as display text in the column of the same name in the repository
                    ' table. On a match, e.Value is replaced by that row's Κωδικός, so the cell
                    ' stores the code. For example, typing a supplier's name that appears under
                    ' "Προμηθευτής" stores that supplier's code.
                    HasError = Col_Grid_LUE_Promhteyths.GetDisplayTextByKeyValue(CStr(e.Value).ToString) = ""
                    If HasError Then
                        ' Single quotes are doubled so the DataTable.Select filter string stays
                        ' well formed. The square brackets let field names that contain spaces or
                        ' dots, such as "Φ.Π.Α", work as column references.
                        sel = TMP_DataSet.Tables("Promhtheytes_Grid_REP").Select("[" & Col.FieldName & "] = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                        If sel.Length > 0 Then
                            HasError = False
                            ' If several rows share the same display text, only the first match
                            ' supplies the code.
                            e.Value = sel(0).Item("Κωδικός").ToString()
                        End If
                    End If
                    If HasError Then 'if selected has error
                        e.ErrorText = "Η τιμή [" & CStr(e.Value).ToString & "] δεν υπάρχει στην λίστα Προμηθευτών."
                    End If

                Case "Κατασκευαστής" '"Κατα." Combo Box Οθόνης
                    HasError = Col_Grid_LUE_Kataskeyasths.GetDisplayTextByKeyValue(CStr(e.Value).ToString) = ""
                    If HasError Then
                        sel = TMP_DataSet.Tables("Kataskeyasths_Grid_REP").Select("[" & Col.FieldName & "] = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                        If sel.Length > 0 Then
                            HasError = False
                            e.Value = sel(0).Item("Κωδικός").ToString()
                        End If
                    End If
                    If HasError Then 'if selected has error
                        e.ErrorText = "Η τιμή [" & CStr(e.Value).ToString & "] δεν υπάρχει στην λίστα Κατασκευαστών."
                    End If

                Case "Τύπος Είδους" '"Τύπος Είδους" Combo Box Οθόνης
                    HasError = Col_Grid_LUE_Typos_Eidous.GetDisplayTextByKeyValue(CStr(e.Value).ToString) = ""
                    If HasError Then
                        sel = TMP_DataSet.Tables("Typos_Eidous_Grid_REP").Select("[" & Col.FieldName & "] = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                        If sel.Length > 0 Then
                            HasError = False
                            e.Value = sel(0).Item("Κωδικός").ToString()
                        End If
                    End If
                    If HasError Then 'if selected has error
                        e.ErrorText = "Η τιμή [" & CStr(e.Value).ToString & "] δεν υπάρχει στην λίστα Τύπων Ειδών."
                    End If

                Case "Φ.Π.Α" '"Φ.Π.Α" Combo Box Οθόνης
                    HasError = Col_Grid_LUE_FPA_Pososto.GetDisplayTextByKeyValue(CStr(e.Value).ToString) = ""
                    If HasError Then
                        sel = TMP_DataSet.Tables("fpa_Grid_REP").Select("[" & Col.FieldName & "] = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                        If sel.Length > 0 Then
                            HasError = False
                            e.Value = sel(0).Item("Κωδικός").ToString()
                        End If
                    End If
                    If HasError Then 'if selected has error
                        e.ErrorText = "Η τιμή [" & CStr(e.Value).ToString & "] δεν υπάρχει στην λίστα κατηγοριών Φ.Π.Α.."
                    End If

                Case "Μονάδα Μέτρησης" '"Μον. Μετρ." Combo Box Οθόνης
                    HasError = Col_Grid_LUE_Mon_Metrhshs.GetDisplayTextByKeyValue(CStr(e.Value).ToString) = ""
                    If HasError Then
                        sel = TMP_DataSet.Tables("Monades_Metrhshs_Grid_REP").Select("[" & Col.FieldName & "] = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                        If sel.Length > 0 Then
                            HasError = False
                            e.Value = sel(0).Item("Κωδικός").ToString()
                        End If
                    End If
                    If HasError Then 'if selected has error
                        e.ErrorText = "Η τιμή [" & CStr(e.Value).ToString & "] δεν υπάρχει στην λίστα Μονάδων Μέτρησης."
                    End If

                Case "Δευτερεύουσα Μονάδα Μέτρησης" '"Μον. Μετρ." Combo Box Οθόνης
                    HasError = Col_Grid_LUE_Dey_Mon_Metrhshs.GetDisplayTextByKeyValue(CStr(e.Value).ToString) = ""
                    If HasError Then
                        sel = TMP_DataSet.Tables("Dey_Monades_Metrhshs_Grid_REP").Select("[" & Col.FieldName & "] = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                        If sel.Length > 0 Then
                            HasError = False
                            e.Value = sel(0).Item("Κωδικός").ToString()
                        End If
                    End If
                    If HasError Then 'if selected has error
                        e.ErrorText = "Η τιμή [" & CStr(e.Value).ToString & "] δεν υπάρχει στην λίστα Μονάδων Μέτρησης."
                    End If

                Case "Ομάδα" '"Ομάδα" Combo Box Οθόνης
                    HasError = Col_Grid_LUE_Omada.GetDisplayTextByKeyValue(CStr(e.Value).ToString) = ""
                    If HasError Then
                        ' "Ομάδα" is a single word, so this filter works without brackets around
                        ' the column name.
                        sel = TMP_DataSet.Tables("Omada_Grid_REP").Select(Col.FieldName & " = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                        If sel.Length > 0 Then
                            HasError = False
                            e.Value = sel(0).Item("Κωδικός").ToString()
                        End If
                    End If
                    If HasError Then 'if selected has error
                        e.ErrorText = "Η τιμή [" & CStr(e.Value).ToString & "] δεν υπάρχει στην λίστα Ομάδων."
                    End If

                Case "Υποομάδα" '"Υποομάδα" Combo Box Οθόνης
                    HasError = Col_Grid_LUE_YpoOmada.GetDisplayTextByKeyValue(CStr(e.Value).ToString) = ""
                    If HasError Then
                        sel = TMP_DataSet.Tables("YpoOmada_Grid_REP").Select(Col.FieldName & " = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                        If sel.Length > 0 Then
                            HasError = False
                            e.Value = sel(0).Item("Κωδικός").ToString()
                        End If
                    End If
                    If HasError Then 'if selected has error
                        e.ErrorText = "Η τιμή [" & CStr(e.Value).ToString & "] δεν υπάρχει στην λίστα Υποομάδων."
                    End If

                    'Check Αν αυτή η υποομάδα ανήκει σε αυτή την ομάδα
                    Dim ypoomada_edited = RETURN_SINGLE_VALUE("SELECT p01 FROM [PEG_DB].i22 WHERE nr01 = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                    Dim omada_selected = CType(GV_List.GetRowCellValue(View.FocusedRowHandle, "Κωδικός Ομάδας"), String).ToString
                    ' ypoomada_edited is the parent group (p01) that the database stores for the
                    ' chosen subgroup. It must equal the row's "Κωδικός Ομάδας", except that "0"
                    ' is always accepted. This check runs even when the lookup above failed, and
                    ' its message then replaces the lookup message.
                    If ypoomada_edited = omada_selected Or CStr(e.Value).ToString = "0" Then
                    Else
                        HasError = True
                        e.ErrorText = "Η Υποομάδα που επιλέξατε δεν ανήκει στην Ομάδα [" & GV_List.GetRowCellDisplayText(View.FocusedRowHandle, "Ομάδα") & "]."
                    End If

                Case "Οικογένεια" '"Οικογένεια" Combo Box Οθόνης
                    HasError = Col_Grid_LUE_Oikogeneia.GetDisplayTextByKeyValue(CStr(e.Value).ToString) = ""
                    If HasError Then
                        sel = TMP_DataSet.Tables("Oikogeneia_Grid_REP").Select(Col.FieldName & " = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                        If sel.Length > 0 Then
                            HasError = False
                            e.Value = sel(0).Item("Κωδικός").ToString()
                        End If
                    End If
                    If HasError Then 'if selected has error
                        e.ErrorText = "Η τιμή [" & CStr(e.Value).ToString & "] δεν υπάρχει στην λίστα Οικογενειών."
                    End If

                    'Check Αν αυτή η οικογένεια ανήκει σε αυτή την υποομάδα
                    Dim oikogeneia_edited = RETURN_SINGLE_VALUE("SELECT p01 FROM [PEG_DB].i29 WHERE nr01 = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                    Dim ypoomada_slected = CType(GV_List.GetRowCellValue(View.FocusedRowHandle, "Κωδικός Υποομάδας"), String).ToString
                    ' Same parent rule one level down: the chosen family's stored subgroup must
                    ' match the row's "Κωδικός Υποομάδας", or the value must be "0".
                    If oikogeneia_edited = ypoomada_slected Or CStr(e.Value).ToString = "0" Then
                    Else
                        HasError = True
                        e.ErrorText = "Η Οικογένεια που επιλέξατε δεν ανήκει στην Υποομάδα [" & GV_List.GetRowCellDisplayText(View.FocusedRowHandle, "Υποομάδα") & "]."
                    End If

                Case "Υποοικογένεια" '"Υποοικογένειες" Combo Box Οθόνης
                    HasError = Col_Grid_LUE_YpoOikogeneia.GetDisplayTextByKeyValue(CStr(e.Value).ToString) = ""
                    If HasError Then
                        sel = TMP_DataSet.Tables("YpoOikogeneia_Grid_REP").Select(Col.FieldName & " = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                        If sel.Length > 0 Then
                            HasError = False
                            e.Value = sel(0).Item("Κωδικός").ToString()
                        End If
                    End If
                    If HasError Then 'if selected has error
                        e.ErrorText = "Η τιμή [" & CStr(e.Value).ToString & "] δεν υπάρχει στην λίστα Υποοικογενειών."
                    End If

                    'Check Αν αυτή η υποοικογένεια ανήκει σε αυτή την οικογένεια
                    Dim ypooikos_edited = RETURN_SINGLE_VALUE("SELECT p01 FROM [PEG_DB].i30 WHERE nr01 = '" & CStr(e.Value).ToString.Replace("'", "''") & "'")
                    Dim oikogeneia_selected = CType(GV_List.GetRowCellValue(View.FocusedRowHandle, "Κωδικός Οικογένειας"), String).ToString
                    ' The chosen subfamily's stored family must match the row's "Κωδικός
                    ' Οικογένειας". "0" passes without a match, as at the other hierarchy levels.
                    If ypooikos_edited = oikogeneia_selected Or CStr(e.Value).ToString = "0" Then
                    Else
                        HasError = True
                        e.ErrorText = "Η Υποοικογένεια που επιλέξατε δεν ανήκει στην Οικογένεια [" & GV_List.GetRowCellDisplayText(View.FocusedRowHandle, "Οικογένεια") & "]."
                    End If


                    '2. ΣΤΗΛΕΣ ΑΡΙΘΜΗΤΙΚΩΝ ΤΙΜΩΝ (Numeric Columns)
                Case "Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)", "Τιμή Αγοράς", "Τιμή Υπερχονδρικής", "Τιμή Χονδρικής", "Τιμή Λιανικής", "Αριθμός 1 (Ταξινόμηση B2B)"
                    'if cell is numeric
                    If IsNumeric(CStr(e.Value).ToString) Then
                        ' Dots are turned into commas before Convert.ToDecimal, which reads the
                        ' string with the current culture. Under a culture whose decimal separator
                        ' is a comma, "12.5" becomes "12,5" and parses as 12.5. The result is then
                        ' widened to Double.
                        Dim the_numeric_value As Double = Convert.ToDecimal(CStr(e.Value).Replace(".", ","))
                        ' Only an upper bound is enforced, so zero and negative numbers pass. The
                        ' bound appears in the message formatted with two decimals.
                        Dim MaxAllowedAmmount As Double = 999999999.99
                        If the_numeric_value > MaxAllowedAmmount Then
                            HasError = True
                            e.ErrorText = "Η μέγιστη επιτρεπτή τιμή του πεδίου είναι [" & MaxAllowedAmmount.ToString("N2") & "]"
                        End If
                    Else
                        HasError = True
                        e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει μόνο αριθμητικές τιμές (DataBase Restrictions)."
                    End If


                    '3. ΣΤΗΛΕΣ ΧΑΡΑΚΤΗΡΩΝ (Char Columns)
                Case "Περιγραφή", "Δεύτερη Περιγραφή", "Λεκτικό 1 (Κωδ. Amparex)", "Λεκτικό 2 (Κωδ. ΕΟΠΠΥ)", "Λεκτικό 3 (GTIN)"
                    ' Length is counted in characters, and 100 is the limit for all five text
                    ' columns in this case.
                    If CStr(e.Value).ToString.Length > 100 Then
                        HasError = True
                        e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει έως 100 χαρακτήρες (DataBase Restrictions)."
                    End If

                Case "Αντιστοιχία (Κωδ. Εργοστασίου)", "Barcode"
                    ' The factory code and barcode columns share a 25-character limit.
                    If CStr(e.Value).ToString.Length > 25 Then
                        HasError = True
                        e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Το πεδίο υποστηρίζει έως 25 χαρακτήρες (DataBase Restrictions)."
                    End If

                Case "Ενεργό", "Παρακολουθεί Serial Number", "Παρακολουθεί Παρτίδες", "Λογικό 1 (Συμμετέχει στο B2B)", "Λογικό 2"
                    ' Only the exact strings "0" and "1" pass, so any other text in these flag
                    ' columns is rejected.
                    If CStr(e.Value).ToString = "0" Or CStr(e.Value).ToString = "1" Then
                    Else
                        HasError = True
                        e.ErrorText = "Μη επιτρεπτή τιμή." & vbNewLine & "Οι τιμές πρέπει να είναι [0] ή [1]."
                    End If
            End Select

            ' Shared exit for the column rules: the generic message fills in when a case set
            ' HasError without text, so the alert always has something to show.
            If HasError Then
                e.Valid = False
                If e.ErrorText = "" Then e.ErrorText = "Μη επιτρεπτή τιμή"
                Fr_Error_Alert("Λανθασμένη Τιμή", Col.FieldName, e.ErrorText)
            End If


        Catch ex As Exception
            ' Any exception inside the checks marks the cell invalid and shows only a generic
            ' message. Such exceptions include a missing TMP_DataSet table, a failed
            ' RETURN_SINGLE_VALUE query or a failed numeric conversion. The exception's own
            ' details are not shown.
            e.Valid = False
            e.ErrorText = "Άγνωστο Σφάλμα (Cell Validation Error)"
            Fr_Error_Alert("Λανθασμένη Τιμή", Col.FieldName, e.ErrorText)
        End Try
    End Sub


End Class
