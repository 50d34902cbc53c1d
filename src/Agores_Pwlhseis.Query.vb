Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Agores_Pwlhseis
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the report SQL into Query: picks the sales or purchases template, fills the GROUP BY
    ''' placeholders from the grouping controls, then fills the date range. It also switches some
    ''' column checkboxes, so it changes the UI state as well as Query.
    ''' </summary>
    Private Sub Fr_Load_Query()
        ' CInt(Nothing) is 0, so an empty selection builds the sales query. Any value other than 0
        ' or 1 leaves Query as it was before this call.
        Select Case CInt(RADIO_Group_Report_Type.EditValue) 'Τύπος Αναφοράς (Πωλήσεις / Αγορές)
            ' The sales template reads document headers from a56 and joins counterparties (a00),
            ' movement lines (i01_kin1 and i01), document types (a11) with their t02 factor, and
            ' item data (i00 and its lookups). Text columns are GROUP_CONCAT lists joined by ' []
            ' ', the same separator the footer summary splits on. MySQL cuts each GROUP_CONCAT at
            ' group_concat_max_len, 1024 by default, and that length is what the footer check
            ' looks for. Four placeholders stay in the text for Replace to fill later:
            ' [%%HM_APO%%] and [%%HM_EWS%%] for the dates, and [%%NEW_GROUP1%%] and
            ' [%%NEW_GROUP2%%] for the GROUP BY list.
            Case 0 'Πωλήσεις
                ' Every movement row repeats its document header values, so the document amounts
                ' use SUM(DISTINCT ...) to count each document once. For example, an amount of 100
                ' on a document with 3 movement rows adds 100, not 300. The distinct value is the
                ' document number times 10^20 plus the amount, so equal amounts of two documents
                ' both count; the document numbers times 10^20 are then taken off again.
                Query = "SELECT" & vbCrLf &
"                GROUP_CONCAT(DISTINCT DATE_FORMAT(a56.p01, '%d/%m/%Y') SEPARATOR ' [] ')                              AS 'Ημερομηνία'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT CONCAT(IFNULL(a00.p19, ''), ' (', IFNULL(a00.nr01, ''), ')') SEPARATOR ' [] ')  AS 'Αντισυμβαλλόμενος'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT a56.nr01 SEPARATOR ' [] ')                                                      AS 'ΜΚ Παραστατικού'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT CONCAT(IFNULL(a11.p02, ''), ' (', IFNULL(a56.p05, ''), ')') SEPARATOR ' [] ')   AS 'Τύπος Παραστατικού'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT TRIM(CONCAT(IFNULL(a56.p701, ''), ' ', IFNULL(a56.p06, '')))  SEPARATOR ' [] ') AS 'Αριθμός Παραστατικού'," & vbCrLf & vbCrLf &
"                ROUND(SUM(DISTINCT a56.nr01 * 100000000000000000000 + ( IFNULL(a56.p0100, 0)  * IFNULL(t02.p04, 0))) - SUM(DISTINCT a56.nr01) * 100000000000000000000, 2)                                                  AS 'Αρχικό Ποσό Παραστατικού'," & vbCrLf &
"                ROUND(SUM(DISTINCT a56.nr01 * 100000000000000000000 + ( IFNULL(a56.p0102, 0)  * IFNULL(t02.p04, 0))) - SUM(DISTINCT a56.nr01) * 100000000000000000000, 2)                                                  AS 'Έκπτωση Παραστατικού'," & vbCrLf &
"                ROUND(SUM(DISTINCT a56.nr01 * 100000000000000000000 + ( IFNULL(a56.p0108, 0)  * IFNULL(t02.p04, 0))) - SUM(DISTINCT a56.nr01) * 100000000000000000000, 2)                                                  AS 'Επιβαρύνσεις Παραστατικού'," & vbCrLf & vbCrLf &
"                ROUND(SUM(DISTINCT a56.nr01 * 100000000000000000000 + ( (IFNULL(a56.p0100, 0) - IFNULL(a56.p0102, 0)) * IFNULL(t02.p04, 0))) - SUM(DISTINCT a56.nr01) * 100000000000000000000, 2)                          AS 'Καθαρή Αξία Παραστατικού'," & vbCrLf &
"                ROUND(SUM(DISTINCT a56.nr01 * 100000000000000000000 + ( IFNULL(a56.p0105, 0)  * IFNULL(t02.p04, 0))) - SUM(DISTINCT a56.nr01) * 100000000000000000000, 2)                                                  AS 'ΦΠΑ Παραστατικού'," & vbCrLf &
"                ROUND(SUM(DISTINCT a56.nr01 * 100000000000000000000 + ( (IFNULL(a56.p0109, 0) + IFNULL(a56.vp0112, 0) + IFNULL(a56.vp0113, 0)) * IFNULL(t02.p04, 0))) - SUM(DISTINCT a56.nr01) * 100000000000000000000, 2) AS 'Σύνολο Παραστατικού'," & vbCrLf & vbCrLf &
"                ROUND(SUM(DISTINCT a56.nr01 * 100000000000000000000 + ( IFNULL(a56.vp0112, 0) * IFNULL(t02.p04, 0))) - SUM(DISTINCT a56.nr01) * 100000000000000000000, 2)                                                  AS 'Κρατήσεις Παραστατικού'," & vbCrLf &
"                ROUND(SUM(DISTINCT a56.nr01 * 100000000000000000000 + ( IFNULL(a56.vp0113, 0) * IFNULL(t02.p04, 0))) - SUM(DISTINCT a56.nr01) * 100000000000000000000, 2)                                                  AS 'Φόροι Παραστατικού'," & vbCrLf &
"                ROUND(SUM(DISTINCT a56.nr01 * 100000000000000000000 + ( IFNULL(a56.p0109, 0)  * IFNULL(t02.p04, 0))) - SUM(DISTINCT a56.nr01) * 100000000000000000000, 2)                                                  AS 'Πληρωτέο Παραστατικού'," & vbCrLf & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i01.p01, '') SEPARATOR ' [] ')                                         AS 'Κωδικός Είδους Κίνησης',                " & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i01.p02, '') SEPARATOR ' [] ')                                         AS 'Είδος Κίνησης'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i01.p0601, '') SEPARATOR ' [] ')                                       AS 'Αιτιολογία Κίνησης'," & vbCrLf &
"                " & vbCrLf &
"                ROUND(SUM(IFNULL(i01_kin1.p03, 0) * IFNULL(i01_kin1.sposeis, 0)) ,3)                                AS 'Ποσότητα Κίνησης (Τεμαχιακή)'," & vbCrLf &
"                ROUND(SUM(IFNULL(i01_kin1.p03, 0) * IFNULL(i01_kin1.saxeis, 0)) ,3)                                 AS 'Ποσότητα Κίνησης (Αξιακή)'," & vbCrLf &
"                ROUND(SUM(IFNULL(i01_kin1.p03 * if(i01_kin1.sposeis<>0, i01_kin1.sposeis, i01_kin1.saxeis), 0)), 3) AS 'Ποσότητα Κίνησης'," & vbCrLf &
"                ROUND(SUM(IFNULL(i01_kin1.koeis / if(i01_kin1.poseis<>0, i01_kin1.poseis, i01_kin1.saxeis), 0)), 3) AS 'Αξία Τεμ. Κίνησης (Με φόρους)'," & vbCrLf &
"                ROUND(SUM(IFNULL(i01_kin1.koeis, 0)), 3)                                                            AS 'Αξία Κίνησης (Με φόρους)'," & vbCrLf &
"                ROUND(SUM(IFNULL(i01_kin1.fpaeis, 0)), 3)                                                           AS 'ΦΠΑ Κίνησης'," & vbCrLf & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i00.nr01, '')  SEPARATOR ' [] ')                                  AS 'ΜΚ Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT DATE_FORMAT(IFNULL(i00.dat, '1900-01-01'), '%d/%m/%Y') SEPARATOR ' [] ') AS 'Ημερομηνία Καταχώρησης Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i00.pno, '')   SEPARATOR ' [] ')                                  AS 'Κωδικός Είδους', " & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i00.name, '')  SEPARATOR ' [] ')                                  AS 'Περιγραφή Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i00.p9000, '') SEPARATOR ' [] ')                                  AS 'Δεύτερη Περιγραφή Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i00.p01, '')   SEPARATOR ' [] ')                                  AS 'Barcode Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i00.p9001, '') SEPARATOR ' [] ')                                  AS 'Αντιστοιχία Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i10.p02, '')   SEPARATOR ' [] ')                                  AS 'Τύπος Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i49.p02, '')   SEPARATOR ' [] ')                                  AS 'Κατασκευαστής Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i21.p00, '')   SEPARATOR ' [] ')                                  AS 'Ομάδα Είδους', " & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i22.p00, '')   SEPARATOR ' [] ')                                  AS 'Υποομάδα Είδους', " & vbCrLf &
"                GROUP_CONCAT(DISTINCT ROUND(IFNULL(i13.p03, 0), 3) SEPARATOR ' [] ')                           AS 'ΦΠΑ (%) Είδους'," & vbCrLf &
"" & vbCrLf &
"                IF( SUM(i00.timh1) / COUNT(i00.timh1) = GROUP_CONCAT(DISTINCT i00.timh1), ROUND(i00.timh1, 3), 0) AS 'Τιμή Κόστους Είδους'," & vbCrLf &
"                IF( SUM(i00.p610)  / COUNT(i00.p610)  = GROUP_CONCAT(DISTINCT i00.p610),  ROUND(i00.p610,  3), 0) AS 'Τιμή Αγοράς Είδους'," & vbCrLf &
"                IF( SUM(i00.timh4) / COUNT(i00.timh4) = GROUP_CONCAT(DISTINCT i00.timh4), ROUND(i00.timh4, 3), 0) AS 'Τιμή Υπερχονδρικής Είδους'," & vbCrLf &
"                IF( SUM(i00.timh3) / COUNT(i00.timh3) = GROUP_CONCAT(DISTINCT i00.timh3), ROUND(i00.timh3, 3), 0) AS 'Τιμή Χονδρικής Είδους'," & vbCrLf &
"                IF( SUM(i00.timh2) / COUNT(i00.timh2) = GROUP_CONCAT(DISTINCT i00.timh2), ROUND(i00.timh2, 3), 0) AS 'Τιμή Λιανικής Είδους'," & vbCrLf &
"" & vbCrLf &
"                IF(IFNULL(i00.ps01, 'F') IN ('F','0'), 'F', 'T')             AS 'Παρακολουθεί Serial Number'," & vbCrLf &
"                IF(IFNULL(i00.p904, 'F') IN ('F','0'), 'F', 'T')             AS 'Παρακολουθεί Παρτίδες'," & vbCrLf &
"                IF(IFNULL(i00.p203, 'F') IN ('F','0'), 'F', 'T')             AS 'Μη Ενεργό'" & vbCrLf & vbCrLf &
"            FROM a56" & vbCrLf &
"            LEFT JOIN a00      ON a56.p03       = a00.nr01" & vbCrLf &
"            LEFT JOIN i01_kin1 ON a56.nr01      = i01_kin1.p06" & vbCrLf &
"            LEFT JOIN i01      ON i01_kin1.nr01 = i01.nr01" & vbCrLf &
"            LEFT JOIN a11      ON a56.p05       = a11.p01" & vbCrLf &
"            LEFT JOIN t02      ON a11.p04       = t02.p01" & vbCrLf &
"            LEFT JOIN i15      ON a11.p05       = i15.p01" & vbCrLf &
"            LEFT JOIN i00      ON i01.p01       = i00.pno" & vbCrLf &
"            LEFT JOIN i13      ON i00.fpa       = i13.p01" & vbCrLf &
"            LEFT JOIN i10      ON i00.p62       = i10.p01" & vbCrLf &
"            LEFT JOIN i49      ON i00.p9907     = i49.p01" & vbCrLf &
"            LEFT JOIN i21      ON i00.p9901     = i21.nr01" & vbCrLf &
"            LEFT JOIN i22      ON i00.p9902     = i22.nr01" & vbCrLf & vbCrLf &
"            WHERE  (a56.p01 >='[%%HM_APO%%]' AND a56.p01 <='[%%HM_EWS%%]')" & vbCrLf &
"            GROUP BY [%%NEW_GROUP1%%], [%%NEW_GROUP2%%]"
            ' The column aliases are identical to the sales template, so the footer drawing, merge
            ' and summary handlers, which switch on these names, serve both report types
            ' unchanged. In both templates a price column shows a value only when the group's
            ' average equals the GROUP_CONCAT of its distinct values. Rows priced 5 and 5 give an
            ' average of 5 against the text 5, so 5 is shown. Rows priced 5 and 7 give 6 against
            ' the text '5,7', so the column shows 0. The flag columns return only 'T' or 'F', the
            ' same strings Grid_Checkbox uses for checked and unchecked.
            Case 1 'Αγορές
                ' This mirrors the sales template on a55, a01, a10 and i01_kin2, with the t02.p03
                ' factor and the *ex movement fields. The same exact-text rule applies to the date
                ' column here.
                Query = "SELECT" & vbCrLf &
"                GROUP_CONCAT(DISTINCT DATE_FORMAT(a55.p01, '%d/%m/%Y') SEPARATOR ' [] ')                              AS 'Ημερομηνία'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT CONCAT(IFNULL(a01.p19, ''), ' (', IFNULL(a01.nr01, ''), ')') SEPARATOR ' [] ')  AS 'Αντισυμβαλλόμενος'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT a55.nr01 SEPARATOR ' [] ')                                                      AS 'ΜΚ Παραστατικού'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT CONCAT(IFNULL(a10.p02, ''), ' (', IFNULL(a55.p05, ''), ')') SEPARATOR ' [] ')         AS 'Τύπος Παραστατικού'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT TRIM(CONCAT(IFNULL(a55.p701, ''), ' ', IFNULL(a55.p06, '')))  SEPARATOR ' [] ') AS 'Αριθμός Παραστατικού'," & vbCrLf & vbCrLf &
"                ROUND(SUM(DISTINCT a55.nr01 * 100000000000000000000 + ( IFNULL(a55.p0100, 0) * IFNULL(t02.p03, 0))) - SUM(DISTINCT a55.nr01) * 100000000000000000000, 2)                                                   AS 'Αρχικό Ποσό Παραστατικού'," & vbCrLf &
"                ROUND(SUM(DISTINCT a55.nr01 * 100000000000000000000 + ( IFNULL(a55.p0102, 0) * IFNULL(t02.p03, 0))) - SUM(DISTINCT a55.nr01) * 100000000000000000000, 2)                                                   AS 'Έκπτωση Παραστατικού'," & vbCrLf &
"                ROUND(SUM(DISTINCT a55.nr01 * 100000000000000000000 + ( IFNULL(a55.p0108, 0) * IFNULL(t02.p03, 0))) - SUM(DISTINCT a55.nr01) * 100000000000000000000, 2)                                                   AS 'Επιβαρύνσεις Παραστατικού'," & vbCrLf &
"                ROUND(SUM(DISTINCT a55.nr01 * 100000000000000000000 + ( (IFNULL(a55.p0100, 0) - IFNULL(a55.p0102, 0) ) * IFNULL(t02.p03, 0))) - SUM(DISTINCT a55.nr01) * 100000000000000000000, 2)                         AS 'Καθαρή Αξία Παραστατικού'," & vbCrLf & vbCrLf &
"                ROUND(SUM(DISTINCT a55.nr01 * 100000000000000000000 + ( IFNULL(a55.p0105, 0) * IFNULL(t02.p03, 0))) - SUM(DISTINCT a55.nr01) * 100000000000000000000, 2)                                                   AS 'ΦΠΑ Παραστατικού'," & vbCrLf &
"                ROUND(SUM(DISTINCT a55.nr01 * 100000000000000000000 + ( (IFNULL(a55.p0109, 0) + IFNULL(a55.vp0112, 0) + IFNULL(a55.vp0113, 0)) * IFNULL(t02.p03, 0))) - SUM(DISTINCT a55.nr01) * 100000000000000000000, 2) AS 'Σύνολο Παραστατικού'," & vbCrLf & vbCrLf &
"                ROUND(SUM(DISTINCT a55.nr01 * 100000000000000000000 + ( IFNULL(a55.vp0112, 0) * IFNULL(t02.p03, 0))) - SUM(DISTINCT a55.nr01) * 100000000000000000000, 2)                                                  AS 'Κρατήσεις Παραστατικού'," & vbCrLf &
"                ROUND(SUM(DISTINCT a55.nr01 * 100000000000000000000 + ( IFNULL(a55.vp0113, 0) * IFNULL(t02.p03, 0))) - SUM(DISTINCT a55.nr01) * 100000000000000000000, 2)                                                  AS 'Φόροι Παραστατικού'," & vbCrLf &
"                ROUND(SUM(DISTINCT a55.nr01 * 100000000000000000000 + ( IFNULL(a55.p0109, 0) *  IFNULL(t02.p03, 0))) - SUM(DISTINCT a55.nr01) * 100000000000000000000, 2)                                                  AS 'Πληρωτέο Παραστατικού'," & vbCrLf &
"    " & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i01.p01, '') SEPARATOR ' [] ')                                          AS 'Κωδικός Είδους Κίνησης',                " & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i01.p02, '') SEPARATOR ' [] ')                                          AS 'Είδος Κίνησης'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i01.p0601, '') SEPARATOR ' [] ')                                               AS 'Αιτιολογία Κίνησης'," & vbCrLf &
"" & vbCrLf &
"                ROUND(SUM(IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.sposex, 0)) ,3)                              AS 'Ποσότητα Κίνησης (Τεμαχιακή)'," & vbCrLf &
"                ROUND(SUM(IFNULL(i01_kin2.p03, 0) * IFNULL(i01_kin2.saxex,  0)) ,3)                               AS 'Ποσότητα Κίνησης (Αξιακή)'," & vbCrLf &
"                ROUND(SUM(IFNULL(i01_kin2.p03 * if(i01_kin2.sposex<>0, i01_kin2.sposex, i01_kin2.saxex), 0)), 3) AS 'Ποσότητα Κίνησης'," & vbCrLf &
"                ROUND(SUM(IFNULL(i01_kin2.koex / if(i01_kin2.posex<>0, i01_kin2.posex, i01_kin2.saxex), 0)), 3)  AS 'Αξία Τεμ. Κίνησης (Με φόρους)'," & vbCrLf &
"                ROUND(SUM(IFNULL(i01_kin2.koex, 0)), 3)                                                          AS 'Αξία Κίνησης (Με φόρους)'," & vbCrLf &
"                ROUND(SUM(IFNULL(i01_kin2.fpaex, 0)), 3)                                                         AS 'ΦΠΑ Κίνησης'," & vbCrLf & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i00.nr01, '') SEPARATOR ' [] ')                                   AS 'ΜΚ Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT DATE_FORMAT(IFNULL(i00.dat, '1900-01-01'), '%d/%m/%Y') SEPARATOR ' [] ') AS 'Ημερομηνία Καταχώρησης Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i00.pno, '') SEPARATOR ' [] ')                                    AS 'Κωδικός Είδους', " & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i00.name, '') SEPARATOR ' [] ')  AS 'Περιγραφή Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i00.p9000, '') SEPARATOR ' [] ') AS 'Δεύτερη Περιγραφή Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i00.p01, '') SEPARATOR ' [] ')   AS 'Barcode Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i00.p9001, '') SEPARATOR ' [] ') AS 'Αντιστοιχία Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i10.p02, '') SEPARATOR ' [] ')   AS 'Τύπος Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i49.p02, '') SEPARATOR ' [] ')   AS 'Κατασκευαστής Είδους'," & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i21.p00, '') SEPARATOR ' [] ')   AS 'Ομάδα Είδους', " & vbCrLf &
"                GROUP_CONCAT(DISTINCT IFNULL(i22.p00, '') SEPARATOR ' [] ')   AS 'Υποομάδα Είδους', " & vbCrLf &
"                GROUP_CONCAT(DISTINCT ROUND(IFNULL(i13.p03, 0), 3) SEPARATOR ' [] ')                                AS 'ΦΠΑ (%) Είδους'," & vbCrLf &
"" & vbCrLf &
"                IF( SUM(i00.timh1) / COUNT(i00.timh1) = GROUP_CONCAT(DISTINCT i00.timh1), ROUND(i00.timh1, 3), 0) AS 'Τιμή Κόστους Είδους'," & vbCrLf &
"                IF( SUM(i00.p610)  / COUNT(i00.p610)  = GROUP_CONCAT(DISTINCT i00.p610),  ROUND(i00.p610,  3), 0) AS 'Τιμή Αγοράς Είδους'," & vbCrLf &
"                IF( SUM(i00.timh4) / COUNT(i00.timh4) = GROUP_CONCAT(DISTINCT i00.timh4), ROUND(i00.timh4, 3), 0) AS 'Τιμή Υπερχονδρικής Είδους'," & vbCrLf &
"                IF( SUM(i00.timh3) / COUNT(i00.timh3) = GROUP_CONCAT(DISTINCT i00.timh3), ROUND(i00.timh3, 3), 0) AS 'Τιμή Χονδρικής Είδους'," & vbCrLf &
"                IF( SUM(i00.timh2) / COUNT(i00.timh2) = GROUP_CONCAT(DISTINCT i00.timh2), ROUND(i00.timh2, 3), 0) AS 'Τιμή Λιανικής Είδους'," & vbCrLf &
"" & vbCrLf &
"                IF(IFNULL(i00.ps01, 'F') IN ('F','0'), 'F', 'T')             AS 'Παρακολουθεί Serial Number'," & vbCrLf &
"                IF(IFNULL(i00.p904, 'F') IN ('F','0'), 'F', 'T')             AS 'Παρακολουθεί Παρτίδες'," & vbCrLf &
"                IF(IFNULL(i00.p203, 'F') IN ('F','0'), 'F', 'T')             AS 'Μη Ενεργό'" & vbCrLf & vbCrLf &
"            FROM a55" & vbCrLf &
"            LEFT JOIN a01      ON a55.p03       = a01.nr01" & vbCrLf &
"            LEFT JOIN i01_kin2 ON a55.nr01      = i01_kin2.p06" & vbCrLf &
"            LEFT JOIN i01      ON i01_kin2.nr01 = i01.nr01" & vbCrLf &
"            LEFT JOIN a10      ON a55.p05       = a10.p01" & vbCrLf &
"            LEFT JOIN t02      ON a10.p04       = t02.p01" & vbCrLf &
"            LEFT JOIN i15      ON a10.p05       = i15.p01" & vbCrLf &
"            LEFT JOIN i00      ON i01.p01       = i00.pno" & vbCrLf &
"            LEFT JOIN i13      ON i00.fpa       = i13.p01" & vbCrLf &
"            LEFT JOIN i10      ON i00.p62       = i10.p01" & vbCrLf &
"            LEFT JOIN i49      ON i00.p9907     = i49.p01" & vbCrLf &
"            LEFT JOIN i21      ON i00.p9901     = i21.nr01" & vbCrLf &
"            LEFT JOIN i22      ON i00.p9902     = i22.nr01" & vbCrLf & vbCrLf &
"            WHERE  (a55.p01 >='[%%HM_APO%%]' AND a55.p01 <='[%%HM_EWS%%]')" & vbCrLf &
"            GROUP BY [%%NEW_GROUP1%%], [%%NEW_GROUP2%%]"
        End Select
        ' These four columns are re-enabled first so that they become selectable again once
        ' grouping is off. Their checked state stays as it was.
        CHK_Visible_Analysh_Arx_Posou_Parastatikou.Enabled = True
        CHK_Visible_Analysh_Synolou_Parastatikou.Enabled = True
        CHK_Visible_Analysh_Plhrwteou_Parastatikou.Enabled = True
        ' In Fr_Visible_Cols each of the three breakdown checkboxes drives three columns and this
        ' one drives a single column, so these four checkboxes together control ten grid columns.
        CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.Enabled = True

        ' This grouping branch runs only when a grouping checkbox is on and its combo has a value.
        ' The RADIO_Group_Analyze_Type choice is ignored in this branch.
        If (CHK_Enable_Grouping_Fields.Checked And COMBO_Grouping_Fields.EditValue IsNot Nothing) Or (CHK_Enable_Grouping_Periods.Checked And COMBO_Grouping_Periods.EditValue IsNot Nothing) Then
            ' While grouping is active, these four columns are forced off and locked.
            CHK_Visible_Analysh_Arx_Posou_Parastatikou.Checked = False
            ' A change of Checked raises CheckedChanged, which the shared visibility handler turns
            ' into a full Fr_Visible_Cols pass. At this point the grid is still bound to the
            ' previous result, because BTN_Refresh_ItemClick unbinds it only after this method
            ' returns.
            CHK_Visible_Analysh_Synolou_Parastatikou.Checked = False
            CHK_Visible_Analysh_Plhrwteou_Parastatikou.Checked = False
            CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.Checked = False
            ' Disabling comes after unchecking, so the user cannot turn these columns back on
            ' while grouping stays active. Only the re-enable at the top of the next call unlocks
            ' them.
            CHK_Visible_Analysh_Arx_Posou_Parastatikou.Enabled = False
            CHK_Visible_Analysh_Synolou_Parastatikou.Enabled = False
            CHK_Visible_Analysh_Plhrwteou_Parastatikou.Enabled = False
            CHK_Visible_Aksia_Tem_Kinhshs_Me_Forous.Enabled = False

            ' Field grouping fills [%%NEW_GROUP1%%] and period grouping fills [%%NEW_GROUP2%%].
            ' The two tests are independent, so both can apply at once, which gives a GROUP BY of
            ' the field followed by the period.
            If CHK_Enable_Grouping_Fields.Checked And COMBO_Grouping_Fields.EditValue IsNot Nothing Then
                ' Each grouping field also forces its matching column to be visible. A value that
                ' matches no case leaves [%%NEW_GROUP1%%] in place for the cleanup below.
                Select Case COMBO_Grouping_Fields.EditValue.ToString()
                    ' Grouping by movement uses i01.nr01, the same expression the non-grouping
                    ' analysis branch at the end of this method uses, but the column it forces
                    ' visible is the item code.
                    Case "Κίνηση Είδους"
                        Query = Query.Replace("[%%NEW_GROUP1%%]", "i01.nr01")
                        CHK_Visible_Kwdikos_Eidous.Checked = True
                    ' i00.pno is the item code that i01.p01 joins on, so each result row covers
                    ' one item code.
                    Case "Κωδικός Είδους"
                        Query = Query.Replace("[%%NEW_GROUP1%%]", "i00.pno")
                        CHK_Visible_Kwdikos_Eidous.Checked = True
                    ' i00.p62 is the key that joins to i10, whose p02 text is what the Τύπος
                    ' Είδους column lists, so each row holds one type.
                    Case "Τύπος Είδους"
                        Query = Query.Replace("[%%NEW_GROUP1%%]", "i00.p62")
                        CHK_Visible_Typos_Eidous.Checked = True
                    ' i00.p9907 is the key joined to i49, the source of the manufacturer column,
                    ' so each row holds one manufacturer.
                    Case "Κατασκευαστής Είδους"
                        Query = Query.Replace("[%%NEW_GROUP1%%]", "i00.p9907")
                        CHK_Visible_Kataskeyasths_Eidous.Checked = True
                    ' i00.p9901 joins to i21.nr01, and i21.p00 feeds the group column, so each row
                    ' holds one group.
                    Case "Ομάδα Είδους"
                        Query = Query.Replace("[%%NEW_GROUP1%%]", "i00.p9901")
                        CHK_Visible_Omada_Eidous.Checked = True
                    ' i00.p9902 joins to i22.nr01, and i22.p00 feeds the subgroup column, so each
                    ' row holds one subgroup.
                    Case "Υποομάδα Είδους"
                        Query = Query.Replace("[%%NEW_GROUP1%%]", "i00.p9902")
                        CHK_Visible_Ypoomada_Eidous.Checked = True
                End Select
            End If

            ' The period is appended after the field group as GROUP BY field, period.
            If CHK_Enable_Grouping_Periods.Checked And COMBO_Grouping_Periods.EditValue IsNot Nothing Then
                ' The period strings must match the combo items exactly. The "" that the period
                ' checkbox handler writes when it is unchecked never reaches this point, because
                ' the Checked test above fails first.
                Select Case COMBO_Grouping_Periods.EditValue.ToString()
                    Case "Ανά Έτος"
                        ' The report type is read again because the date expression and its table
                        ' alias differ between the sales (a56) and purchases (a55) templates.
                        Select Case CInt(RADIO_Group_Report_Type.EditValue)
                            Case 0 'Πωλήσεις
                                ' The date column is rewritten to show only the year, so it
                                ' matches the grouping.
                                Query = Query.Replace("[%%NEW_GROUP2%%]", "year(a56.p01)")
                                ' The search text is the exact date expression of the sales
                                ' template, spaces and separator included. If the template changes
                                ' and this text no longer matches, Replace finds nothing, and the
                                ' column keeps full day/month/year dates while the rows are
                                ' grouped by year.
                                Query = Query.Replace("GROUP_CONCAT(DISTINCT DATE_FORMAT(a56.p01, '%d/%m/%Y') SEPARATOR ' [] ')", "GROUP_CONCAT(DISTINCT DATE_FORMAT(a56.p01, '%Y') SEPARATOR ' [] ')")
                            Case 1 'Αγορές
                                Query = Query.Replace("[%%NEW_GROUP2%%]", "year(a55.p01)")
                                ' This is the same rewrite, matched against the a55 expression of
                                ' the purchases template.
                                Query = Query.Replace("GROUP_CONCAT(DISTINCT DATE_FORMAT(a55.p01, '%d/%m/%Y') SEPARATOR ' [] ')", "GROUP_CONCAT(DISTINCT DATE_FORMAT(a55.p01, '%Y') SEPARATOR ' [] ')")
                        End Select
                    Case "Ανά Μήνα"
                        Select Case CInt(RADIO_Group_Report_Type.EditValue)
                            Case 0 'Πωλήσεις
                                ' The year is grouped together with the month so that the same
                                ' month in different years stays separate. The date column becomes
                                ' MM/yyyy.
                                Query = Query.Replace("[%%NEW_GROUP2%%]", "year(a56.p01), month(a56.p01)")
                                ' With rows grouped by year and month, each group has a single
                                ' distinct value, so the cell holds one MM/yyyy text and no ' [] '
                                ' list.
                                Query = Query.Replace("GROUP_CONCAT(DISTINCT DATE_FORMAT(a56.p01, '%d/%m/%Y') SEPARATOR ' [] ')", "GROUP_CONCAT(DISTINCT CONCAT(DATE_FORMAT(a56.p01, '%m'), '/', DATE_FORMAT(a56.p01, '%Y')) SEPARATOR ' [] ')")
                            Case 1 'Αγορές
                                Query = Query.Replace("[%%NEW_GROUP2%%]", "year(a55.p01), month(a55.p01)")
                                ' This is the purchases version, matched against the a55 date
                                ' expression.
                                Query = Query.Replace("GROUP_CONCAT(DISTINCT DATE_FORMAT(a55.p01, '%d/%m/%Y') SEPARATOR ' [] ')", "GROUP_CONCAT(DISTINCT CONCAT(DATE_FORMAT(a55.p01, '%m'), '/', DATE_FORMAT(a55.p01, '%Y')) SEPARATOR ' [] ')")
                        End Select
                    Case "Ανά Ημέρα"
                        Select Case CInt(RADIO_Group_Report_Type.EditValue)
                            Case 0 'Πωλήσεις
                                ' The date column becomes dd/MM/yyyy, built from its separate
                                ' parts.
                                Query = Query.Replace("[%%NEW_GROUP2%%]", "year(a56.p01), month(a56.p01), day(a56.p01)")
                                ' Each group covers one day, so this cell holds exactly one
                                ' dd/MM/yyyy value rather than a list of dates.
                                Query = Query.Replace("GROUP_CONCAT(DISTINCT DATE_FORMAT(a56.p01, '%d/%m/%Y') SEPARATOR ' [] ')", "GROUP_CONCAT(DISTINCT CONCAT(DATE_FORMAT(a56.p01, '%d'), '/', DATE_FORMAT(a56.p01, '%m'), '/', DATE_FORMAT(a56.p01, '%Y')) SEPARATOR ' [] ')")
                            Case 1 'Αγορές
                                Query = Query.Replace("[%%NEW_GROUP2%%]", "year(a55.p01), month(a55.p01), day(a55.p01)")
                                ' This is the purchases version, matched against the a55 date
                                ' expression.
                                Query = Query.Replace("GROUP_CONCAT(DISTINCT DATE_FORMAT(a55.p01, '%d/%m/%Y') SEPARATOR ' [] ')", "GROUP_CONCAT(DISTINCT CONCAT(DATE_FORMAT(a55.p01, '%d'), '/', DATE_FORMAT(a55.p01, '%m'), '/', DATE_FORMAT(a55.p01, '%Y')) SEPARATOR ' [] ')")
                        End Select
                End Select
                ' A date column is always shown when grouping by period.
                CHK_Visible_Hmeromhnia.Checked = True
            End If

            ' At least one of the two placeholders must have been replaced by this point. The
            ' unused one is dropped together with its joining comma, which leaves a valid GROUP BY
            ' list. For example, "i00.pno, [%%NEW_GROUP2%%]" becomes "i00.pno".
            Query = Query.Replace("[%%NEW_GROUP1%%], ", "")
            ' With both groupings on, as in 'i00.pno, year(a56.p01)', neither pattern is present,
            ' so the list is kept whole.
            Query = Query.Replace(", [%%NEW_GROUP2%%]", "")
        ElseIf CInt(RADIO_Group_Analyze_Type.EditValue) = 0 Then
            ' This branch is reached when no grouping applies, including when a grouping checkbox
            ' is checked but its combo value is Nothing. CInt of an empty radio value is 0, so
            ' grouping by document header is also the default.
            If CInt(RADIO_Group_Report_Type.EditValue) = 0 Then
                ' This gives one row per document. For example, document 7 with three movement
                ' rows and an amount of 100 yields the single distinct value 7×10^20+100;
                ' subtracting SUM(DISTINCT 7)×10^20 leaves 100.
                Query = Query.Replace("[%%NEW_GROUP1%%], [%%NEW_GROUP2%%]", "a56.nr01")
            Else
                ' Every non-zero report type takes this branch and groups by the purchases header
                ' id a55.nr01.
                Query = Query.Replace("[%%NEW_GROUP1%%], [%%NEW_GROUP2%%]", "a55.nr01")
            End If
        Else
            ' Any other analysis type gives one row per stock movement.
            Query = Query.Replace("[%%NEW_GROUP1%%], [%%NEW_GROUP2%%]", "i01.nr01")
        End If

        ' Convert.ToDateTime(Nothing) gives DateTime.MinValue, so an empty picker becomes
        ' 0001/01/01. The dates are written as yyyy/MM/dd, and both bounds are inclusive.
        Query = Query.Replace("[%%HM_APO%%]", Convert.ToDateTime(DT_Hm_Apo.EditValue).ToString("yyyy/MM/dd"))
        ' In a .NET custom format, "/" is the current culture's date separator, so the date text
        ' written into the SQL follows the machine's regional settings. The time part of the
        ' default DateTime.Now end date is dropped here.
        Query = Query.Replace("[%%HM_EWS%%]", Convert.ToDateTime(DT_Hm_Ews.EditValue).ToString("yyyy/MM/dd"))

    End Sub
    ''' <summary>
    ''' When grouping by field is turned on, it defaults to "Κωδικός Είδους", so Fr_Load_Query
    ''' always sees a value.
    ''' </summary>
    Private Sub CHK_Enable_Grouping_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Enable_Grouping_Fields.CheckedChanged
        ' Only CHK_Enable_Grouping_Fields is wired to this handler, and the combo's enabled state
        ' simply mirrors that checkbox.
        COMBO_Grouping_Fields.Enabled = CHK_Enable_Grouping_Fields.Checked
        ' The analysis type only applies when neither grouping is on, so it is disabled while
        ' either one is checked.
        RADIO_Group_Analyze_Type.Enabled = Not (CHK_Enable_Grouping_Fields.Checked Or CHK_Enable_Grouping_Periods.Checked)
        If CHK_Enable_Grouping_Fields.Checked Then
            COMBO_Grouping_Fields.Enabled = True
            ' Writing the default replaces whatever the user picked before, so each time the
            ' checkbox is turned on, field grouping starts again at the item code.
            COMBO_Grouping_Fields.EditValue = "Κωδικός Είδους"
        Else
            COMBO_Grouping_Fields.Enabled = False
            ' The "" value is never used as a group, because Fr_Load_Query also requires the
            ' checkbox to be checked.
            COMBO_Grouping_Fields.EditValue = ""
        End If
    End Sub
    ''' <summary>
    ''' When grouping by period is turned on, it defaults to "Ανά Έτος".
    ''' </summary>
    Private Sub CHK_Enable_Grouping_Periods_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Enable_Grouping_Periods.CheckedChanged
        ' This mirrors the field-grouping handler for the period checkbox and its combo.
        COMBO_Grouping_Periods.Enabled = CHK_Enable_Grouping_Periods.Checked
        ' Both handlers recompute this from both checkboxes, so the analysis type becomes
        ' available again only after the second grouping checkbox is turned off.
        RADIO_Group_Analyze_Type.Enabled = Not (CHK_Enable_Grouping_Fields.Checked Or CHK_Enable_Grouping_Periods.Checked)
        If CHK_Enable_Grouping_Periods.Checked Then
            COMBO_Grouping_Periods.Enabled = True
            ' "Ανά Έτος" matches one of the period cases in Fr_Load_Query, so a newly enabled
            ' period grouping produces a year GROUP BY unless the user picks another period.
            COMBO_Grouping_Periods.EditValue = "Ανά Έτος"
        Else
            COMBO_Grouping_Periods.Enabled = False
            COMBO_Grouping_Periods.EditValue = ""
        End If
    End Sub
    Private Sub GV_Reports_RowStyle(sender As Object, e As RowStyleEventArgs) Handles GV_Reports.RowStyle
    End Sub
    Private Sub GV_Reports_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GV_Reports.RowCellStyle
    End Sub
    Private Sub GV_Reports_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GV_Reports.FocusedRowChanged
    End Sub
    ''' <summary>
    ''' Turning this on is what lets GV_Reports_CellMerge decide merging for the document amount
    ''' columns, which merge only within one document; other columns follow the grid's default
    ''' merging of equal adjacent values.
    ''' </summary>
    Private Sub CHK_Enable_Merge_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CHK_Enable_Merge.CheckedChanged
        ' Cell merging joins adjacent cells that hold equal values, which suits grouped output
        ' where repeated values are common.
        GV_Reports.OptionsView.AllowCellMerge = CHK_Enable_Merge.Checked
    End Sub
End Class
