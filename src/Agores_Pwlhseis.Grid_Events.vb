' Customizes the report grid GV_Reports through three view events: cell merging, custom footer and
' group summaries, and footer painting. Document amount columns are merged and summed per value of
' the document key column "ΜΚ Παραστατικού". Descriptive columns get a count of distinct entries,
' and the summary handler writes -1 when it meets a value of exactly 1024 characters. The footer
' painter then draws no text for any negative summary. Summary state lives in form fields shared
' across calls and is reset at the Start or Finalize step.
Imports System.Data.OleDb
Imports System.Drawing
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.Utils.Extensions
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Text
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.Drawing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSpreadsheet

Partial Public Class Agores_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

#Region "GridView_Events"
    ''' <summary>
    ''' Only the listed document amount columns get custom merging; any other column leaves Handled
    ''' unset, so the grid's default merge rule applies.
    ''' </summary>
    Private Sub GV_Reports_CellMerge(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CellMergeEventArgs) Handles GV_Reports.CellMerge
        Select Case e.Column.FieldName
            Case "Αρχικό Ποσό Παραστατικού", "Έκπτωση Παραστατικού", "Επιβαρύνσεις Παραστατικού", "Καθαρή Αξία Παραστατικού", "ΦΠΑ Παραστατικού", "Σύνολο Παραστατικού", "Κρατήσεις Παραστατικού", "Φόροι Παραστατικού", "Πληρωτέο Παραστατικού"
                Dim View = DirectCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
                Dim Document_Number_1 = View.GetRowCellValue(e.RowHandle1, "ΜΚ Παραστατικού").ToString
                Dim Document_Number_2 = View.GetRowCellValue(e.RowHandle2, "ΜΚ Παραστατικού").ToString

                Dim Value_1 = View.GetRowCellValue(e.RowHandle1, e.Column).ToString
                Dim Value_2 = View.GetRowCellValue(e.RowHandle2, e.Column).ToString

                ' Both the document key and the cell text must match, so equal amounts from two
                ' different documents stay separate cells.
                If Document_Number_1 = Document_Number_2 And Value_1 = Value_2 Then
                    e.Merge = True
                Else
                    e.Merge = False
                End If
                ' Handled keeps the grid from replacing this decision with its default merge rule.
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Runs for both footer totals and group rows, once per step: Start, then Calculate for each
    ''' row, then Finalize writes TotalValue.
    ''' </summary>
    Private Sub GV_Reports_CustomSummaryCalculate(sender As Object, e As DevExpress.Data.CustomSummaryEventArgs) Handles GV_Reports.CustomSummaryCalculate
        If e.FieldValue Is Nothing Then Return
        Dim FooterKey = ""
        If e.IsTotalSummary Then
            FooterKey = TryCast(e.Item, DevExpress.XtraGrid.GridColumnSummaryItem).FieldName
        End If
        If e.IsGroupSummary Then
            FooterKey = TryCast(e.Item, DevExpress.XtraGrid.GridGroupSummaryItem).FieldName
        End If
        ' Items that are neither total nor group summaries leave FooterKey empty and are ignored.
        If FooterKey = "" Then Return

        Select Case FooterKey
            Case "Αρχικό Ποσό Παραστατικού", "Έκπτωση Παραστατικού", "ΦΠΑ Παραστατικού", "Επιβαρύνσεις Παραστατικού", "Καθαρή Αξία Παραστατικού", "Σύνολο Παραστατικού", "Κρατήσεις Παραστατικού", "Φόροι Παραστατικού", "Πληρωτέο Παραστατικού"
                Select Case e.SummaryProcess
                    Case DevExpress.Data.CustomSummaryProcess.Start
                        Custom_Calc_SUM = 0
                    Case DevExpress.Data.CustomSummaryProcess.Calculate
                        ' Custom_Calc_BasedON holds the key of the last counted document, or the
                        ' marker "Start_Counting" before the first row. A row adds its value only
                        ' when its key differs from the last one, so only consecutive rows of the
                        ' same document are skipped. Example: rows A 100, A 100, B 50 give 100,
                        ' then a skip, then 150.
                        Select Case Custom_Calc_BasedON
                            Case "Start_Counting"
                                Custom_Calc_BasedON = GV_Reports.GetRowCellValue(e.RowHandle, "ΜΚ Παραστατικού").ToString
                                Custom_Calc_SUM = e.FieldValue
                            Case GV_Reports.GetRowCellValue(e.RowHandle, "ΜΚ Παραστατικού").ToString
                                ' Do Nothing Skip Over
                            Case Else
                                Custom_Calc_BasedON = GV_Reports.GetRowCellValue(e.RowHandle, "ΜΚ Παραστατικού").ToString
                                Custom_Calc_SUM += e.FieldValue
                        End Select
                    Case DevExpress.Data.CustomSummaryProcess.Finalize
                        e.TotalValue = Custom_Calc_SUM
                        ' Start resets only the sum, so restoring the marker here is what lets the
                        ' next column or group begin from its first row.
                        Custom_Calc_BasedON = "Start_Counting"
                End Select
        End Select

        Select Case FooterKey
            Case "Ημερομηνία", "Αντισυμβαλλόμενος", "ΜΚ Παραστατικού", "Τύπος Παραστατικού", "Κωδικός Είδους Κίνησης", "ΜΚ Είδους", "Ημερομηνία Καταχώρησης Είδους", "Κωδικός Είδους", "Περιγραφή Είδους", "Δεύτερη Περιγραφή Είδους", "Barcode Είδους", "Αντιστοιχία Είδους", "Τύπος Είδους", "Κατασκευαστής Είδους", "Ομάδα Είδους", "Υποομάδα Είδους", "ΦΠΑ (%) Είδους", "Παρακολουθεί Serial Number", "Παρακολουθεί Παρτίδες", "Μη Ενεργό"
                Dim Splitter As String() = {" [] "}
                Select Case e.SummaryProcess
                    Case DevExpress.Data.CustomSummaryProcess.Start
                        Custom_Calc_Entries.Clear()
                    Case DevExpress.Data.CustomSummaryProcess.Calculate
                        ' A value of exactly 1024 characters bumps Max_Length_Counter, which turns
                        ' the final result into -1.
                        If GV_Reports.GetRowCellValue(e.RowHandle, FooterKey).ToString.Length = 1024 Then Max_Length_Counter += 1
                        ' A cell may hold several entries joined by " [] "; each piece is
                        ' collected on its own, so repeats across rows count once at Finalize.
                        ' Example: "X [] Y" and "Y" yield 2.
                        For Each Item In GV_Reports.GetRowCellValue(e.RowHandle, FooterKey).ToString.Split(Splitter, StringSplitOptions.RemoveEmptyEntries)
                            If Item.Length <> 0 Then Custom_Calc_Entries.Add(Item)
                        Next
                    Case DevExpress.Data.CustomSummaryProcess.Finalize
                        e.TotalValue = If(Max_Length_Counter > 0, -1, Custom_Calc_Entries.Distinct.Count)
                        ' Max_Length_Counter is cleared only here, not at Start, so the -1 flag
                        ' lasts until this summary finishes.
                        Max_Length_Counter = 0
                        Custom_Calc_Entries.Clear()
                End Select
        End Select
    End Sub


    Private Sub GV_Reports_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles GV_Reports.CustomDrawFooterCell
        ' Default drawing runs first and the fills below paint over it, which is why the text is
        ' drawn again at the end.
        e.DefaultDraw()
        Dim rect As Rectangle = e.Bounds
        ' Shrinks the rectangle by one pixel on each side; for example, 100x20 at (0,0) becomes
        ' 98x18 at (1,1). A black outer fill under a colored inner fill leaves a one-pixel border,
        ' while two fills of the same color give a flat cell.
        rect.Inflate(-1, -1)
        Dim font As Font = GroupRowBoldFont

        Select Case e.Column.FieldName
            Case "Ημερομηνία"
                e.Graphics.FillRectangle(Brushes.LightSalmon, e.Bounds)
                e.Graphics.FillRectangle(Brushes.LightSalmon, rect)
            Case "Αντισυμβαλλόμενος", "ΜΚ Παραστατικού", "Τύπος Παραστατικού"
                e.Graphics.FillRectangle(Brushes.SkyBlue, e.Bounds)
                e.Graphics.FillRectangle(Brushes.SkyBlue, rect)
            Case "Αρχικό Ποσό Παραστατικού", "Έκπτωση Παραστατικού", "Επιβαρύνσεις Παραστατικού"
                e.Graphics.FillRectangle(Brushes.Black, e.Bounds)
                e.Graphics.FillRectangle(Brushes.MediumAquamarine, rect)
            Case "Καθαρή Αξία Παραστατικού", "ΦΠΑ Παραστατικού", "Σύνολο Παραστατικού"
                e.Graphics.FillRectangle(Brushes.Black, e.Bounds)
                e.Graphics.FillRectangle(Brushes.MediumTurquoise, rect)
            Case "Κρατήσεις Παραστατικού", "Φόροι Παραστατικού", "Πληρωτέο Παραστατικού"
                e.Graphics.FillRectangle(Brushes.Black, e.Bounds)
                e.Graphics.FillRectangle(Brushes.Turquoise, rect)
            Case "Κωδικός Είδους Κίνησης"
                e.Graphics.FillRectangle(Brushes.Aquamarine, e.Bounds)
                e.Graphics.FillRectangle(Brushes.Aquamarine, rect)
            Case "Ποσότητα Κίνησης (Τεμαχιακή)", "Ποσότητα Κίνησης (Αξιακή)", "Ποσότητα Κίνησης", "Αξία Κίνησης (Με φόρους)", "ΦΠΑ Κίνησης"
                e.Graphics.FillRectangle(Brushes.Black, e.Bounds)
                e.Graphics.FillRectangle(Brushes.Aquamarine, rect)
            Case "ΜΚ Είδους", "Ημερομηνία Καταχώρησης Είδους", "Κωδικός Είδους", "Περιγραφή Είδους", "Δεύτερη Περιγραφή Είδους", "Barcode Είδους", "Αντιστοιχία Είδους", "Τύπος Είδους", "Κατασκευαστής Είδους", "Ομάδα Είδους", "Υποομάδα Είδους", "ΦΠΑ (%) Είδους", "Παρακολουθεί Serial Number", "Παρακολουθεί Παρτίδες", "Μη Ενεργό"
                e.Graphics.FillRectangle(Brushes.LightGreen, e.Bounds)
                e.Graphics.FillRectangle(Brushes.LightGreen, rect)
        End Select
        ' A negative summary, such as the -1 flag for a 1024-character value, leaves the cell
        ' filled but with no text.
        If CDbl(e.Column.SummaryItem.SummaryValue) >= 0 Then
            e.Appearance.Font = font
            e.Appearance.DrawString(e.Cache, DirectCast(e.Info, DevExpress.Utils.Drawing.FooterCellInfoArgs).DisplayText, rect)
        End If
        ' Handled keeps the grid from drawing the footer again over this output.
        e.Handled = True
    End Sub

#End Region
End Class
