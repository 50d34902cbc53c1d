' Builds a user control that lists other orders that can be picked together with the order focused
' in the parent Paraggelies grid. The constructor reads the focused row's client, branch, document
' type, VAT regime and prices-with-VAT values. It then queries a57 orders that match them, have
' zero totals for discount, retentions, taxes and charges, and have an active status. The result
' replaces any earlier "Pithanes_Paraggelies" table in the shared TMP_DataSet and feeds the list
' box. The caller reads the chosen order code back through Selected_ID.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils

Partial Public Class Paraggelies
    Inherits XtraForm

    Partial Public Class Pick_Order_Layout
        Inherits XtraUserControl


#Region " Designer Code "

        ''' <summary>
        ''' Heading for the five read-only notes, which restate the WHERE conditions of the query
        ''' for the user.
        ''' </summary>
        Private ReadOnly Label_Shmeiwseis As New LabelControl With {.Text = "Οι Παραγγελίες που επιτρέπονται:"}

        Private ReadOnly TXT_Shmeiwseis_1 As New TextEdit With {.BackColor = Color.Beige, .Text = "1. Αφορούν τον ίδιο πελάτη και το ίδιο Υποκατάστημα", .ReadOnly = True}
        Private ReadOnly TXT_Shmeiwseis_2 As New TextEdit With {.BackColor = Color.Beige, .Text = "2. Έχουν ίδιο τύπο Παραστατικού και ίδιο Καθεστώς Φ.Π.Α", .ReadOnly = True}
        Private ReadOnly TXT_Shmeiwseis_3 As New TextEdit With {.BackColor = Color.Beige, .Text = "3. Οι τιμές ειδών σε όλα τα είδη είναι με ίδια κατάσταση Φ.Π.Α (Ναι/Όχι)", .ReadOnly = True}
        Private ReadOnly TXT_Shmeiwseis_4 As New TextEdit With {.BackColor = Color.Beige, .Text = "4. Έχουν μηδενική Έκπτωση Συνόλου, Κρατήσεις, Φόρους, Επιβαρύνσεις", .ReadOnly = True}
        Private ReadOnly TXT_Shmeiwseis_5 As New TextEdit With {.BackColor = Color.Beige, .Text = "5. Οι Καταστάσεις τους δηλώνουν ότι δεν είναι Τιμολογημένες ή Ακυρωμένες", .ReadOnly = True}

        ''' <summary>
        ''' Shows the "Περιγραφή" column and yields the "Κωδ." column as its value, once bound in
        ''' the constructor.
        ''' </summary>
        Private ReadOnly LIST_Paraggelies As New ListBoxControl

        ''' <summary>
        ''' Has no text and acts as a spacer between the notes and the list.
        ''' </summary>
        Private ReadOnly Label_Empty_1 As New LabelControl

#End Region


        Public Sub New()
            Dim Selected_Order_ID = Paraggelies.GV_List.FocusedRowHandle
            ' Cell values become Integer through implicit conversion, so each column must hold
            ' numeric data.
            Dim Selected_Order_Code As Integer = Paraggelies.GV_List.GetRowCellValue(Paraggelies.GV_List.FocusedRowHandle, "Κωδ.")
            Dim Selected_CLIENT_Code As Integer = Paraggelies.GV_List.GetRowCellValue(Paraggelies.GV_List.FocusedRowHandle, "Κωδ. Πελάτη")
            Dim Selected_Branch_Code As Integer = Paraggelies.GV_List.GetRowCellValue(Paraggelies.GV_List.FocusedRowHandle, "Κωδ. Υποκαταστήματος")
            Dim Selected_TypeParast_Code As Integer = Paraggelies.GV_List.GetRowCellValue(Paraggelies.GV_List.FocusedRowHandle, "Κωδ. Παραστατικού")
            Dim Selected_CatasFPA_Code As Integer = Paraggelies.GV_List.GetRowCellValue(Paraggelies.GV_List.FocusedRowHandle, "Κωδ. Καθεστώτος Φ.Π.Α")
            ' Only "T" maps to "1". A row with "T" matches orders with p07 = '1', and any other
            ' value matches p07 = '0'.
            Dim Selected_Timwn_Me_FPA As String = If(Paraggelies.GV_List.GetRowCellValue(Paraggelies.GV_List.FocusedRowHandle, "Τιμές με Φ.Π.Α").ToString = "T", "1", "0")

            ' Collects the codes of statuses whose p03, p05 and p05_1 are all 0 into one
            ' comma-joined string, for example "2,5,7". The a57.p590 IN list below uses this
            ' string.
            Dim Comma_Separated = RETURN_SINGLE_VALUE("SELECT GROUP_CONCAT(nr01) FROM [PEG_DB].a33 WHERE p03 = 0 AND p05 = 0 AND p05_1 = 0")

            ' LPAD pads the order code to six digits, so order 42 appears as "Κωδ. 000042". The
            ' selected order itself is excluded. GROUP BY keeps one row per order even when
            ' several m1_paraggelies rows point to it, and the newest codes come first.
            Dim Pithanes_Paraggelies_SQL As String =
                "SELECT
                    a57.nr01                                                                                                            AS `Κωδ.`,
                    CONCAT('Κωδ. ', LPAD(a57.nr01, 6, 0), '  //  Ημερομηνία: ', a57.p01, ' ', a57.p02, '  //  Κατάσταση: ', a33.p02)    AS `Περιγραφή`

                    FROM [DEM_DB].m1_paraggelies
                    LEFT JOIN [PEG_DB].a57  ON m1_paraggelies.mk_a57  = a57.nr01    /* Παραγγελίες Pegasus */
                    LEFT JOIN [PEG_DB].a33  ON a57.p590               = a33.nr01    /* Καταστάσεις Παραγγελιών */

                WHERE a57.nr01 IS NOT NULL
                  AND a57.nr01  <> '" & Selected_Order_Code & "'                            /* Να μην δείξει την επιλεγμένη Παραγγελία */
                  AND a57.p03    = '" & Selected_CLIENT_Code & "'                     /* Να έχουν ίδιο Πελάτη */
                  AND a57.p04    = '" & Selected_Branch_Code & "'     /* Να έχουν ίδιο Υποκατάστημα Πελάτη */
                  AND a57.p05    = '" & Selected_TypeParast_Code & "'               /* Να έχουν ίδιο Τύπου Παραστατικού */
                  AND a57.p09    = '" & Selected_CatasFPA_Code & "'                /* Να έχουν ίδιο Καθεστώς Φ.Π.Α */
                  AND a57.p07    = '" & Selected_Timwn_Me_FPA & "'                     /* Να έχουν Τιμές Ειδών είτε και τα 2 με ΦΠΑ είτε χωρίς */
                  AND a57.p0102  = '0'                                    /* Να έχουν Έκπτωση Συνόλου = 0 */
                  AND a57.p0112  = '0'                                    /* Να έχουν % Κρατήσεις = 0 */
                  AND a57.p0113  = '0'                                    /* Να έχουν % Φόροι = 0 */
                  AND a57.p0108  = '0'                                    /* Να έχουν Επιβαρύνσεις = 0 */

                  AND a57.p590 IN (" & Comma_Separated & ")                     /* Η κατάσταση να δηλώνει ενεργή Παραγγελία */
                GROUP BY a57.nr01
                ORDER BY a57.nr01 DESC"

            ' DataTableCollection.Add throws if a table with the same name is already present, so
            ' any earlier table is removed first and the control can be rebuilt.
            If Paraggelies.TMP_DataSet.Tables.Contains("Pithanes_Paraggelies") Then
                Paraggelies.TMP_DataSet.Tables.Remove("Pithanes_Paraggelies")
            End If
            Paraggelies.TMP_DataSet.Tables.Add(RETURN_TABLE(Pithanes_Paraggelies_SQL, "Pithanes_Paraggelies"))

            ' With these members, the list displays descriptions while Selected_ID returns the
            ' code.
            LIST_Paraggelies.DisplayMember = "Περιγραφή"
            LIST_Paraggelies.ValueMember = "Κωδ."
            LIST_Paraggelies.DataSource = Paraggelies.TMP_DataSet.Tables("Pithanes_Paraggelies")

            Dim LC As New LayoutControl With {
                .Dock = DockStyle.Fill
            }

            ' Items stack in the order they are added. The note boxes hide their captions, so only
            ' the heading shows "Σημειώσεις: ".
            LC.AddItem("Σημειώσεις: ", Label_Shmeiwseis)
            LC.AddItem("Σημειώσεις: ", TXT_Shmeiwseis_1).TextVisible = False
            LC.AddItem("Σημειώσεις: ", TXT_Shmeiwseis_2).TextVisible = False
            LC.AddItem("Σημειώσεις: ", TXT_Shmeiwseis_3).TextVisible = False
            LC.AddItem("Σημειώσεις: ", TXT_Shmeiwseis_4).TextVisible = False
            LC.AddItem("Σημειώσεις: ", TXT_Shmeiwseis_5).TextVisible = False

            LC.AddItem(String.Empty, Label_Empty_1)
            LC.AddItem(String.Empty, LIST_Paraggelies)

            LC.Select()
            Controls.Add(LC)

            Height = 500
            Width = 700

            ' Once the layout becomes visible, LC_Visible moves focus into the list so the user
            ' can pick an order with the keyboard at once.
            AddHandler LC.VisibleChanged, AddressOf LC_Visible
        End Sub

        Private Sub LIST_Serials_DoubleClick(sender As Object, e As EventArgs)
        End Sub


        ''' <summary>
        ''' Returns "" when nothing is selected, for example when the query found no matching
        ''' orders.
        ''' </summary>
        Public ReadOnly Property Selected_ID() As String
            Get
                If LIST_Paraggelies.SelectedValue Is Nothing Then Return ""

                Return LIST_Paraggelies.SelectedValue.ToString
            End Get
        End Property


        Private Sub LC_Visible(sender As Object, e As EventArgs)
            LIST_Paraggelies.Select()
        End Sub

    End Class


End Class
