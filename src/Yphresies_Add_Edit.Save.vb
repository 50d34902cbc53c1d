Imports System.IO
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Yphresies_Add_Edit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves the dialog's record. It checks access when editing, validates the fields for the
    ''' selected type, warns about a duplicate warehouse item, and then either updates the row with
    ''' key Do_Edit_ID or inserts a new one. It sets DialogResult only when every step succeeds.
    ''' </summary>
    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click
        Try
            If Do_Edit Then
                ' The permission check runs only in edit mode, so adding a new record is never
                ' gated here.
                If Not Mod_SQL_Functions.Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Διαχείριση Υπηρεσίας -> Καταχώρηση") Then
                    XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' Type "1" is a subscription service and "2" a fragmentation item. Any other value
            ' writes nothing but still reaches the DialogResult line.
            Select Case RDG_Typos.EditValue.ToString
                Case "1"
                    ' Or does not short-circuit, so every term is evaluated. A Nothing description
                    ' EditValue therefore throws and lands in the Catch. And binds tighter than
                    ' Or, so the last term requires the fragmentation code box only when
                    ' fragmentation is checked.
                    If (LUE_Eidh_ERP.EditValue Is Nothing OrElse LUE_Eidh_ERP.Text.ToString = "") Or
                       (COMBO_Periodikothta Is Nothing OrElse COMBO_Periodikothta.Text = "") Or
                       TXT_Perigrafh.EditValue.ToString = "" Or
                       CHK_Katakermatismos.Checked And TXT_Kwdikos_Eidous_Katakermatismou.Text = "" Then
                        XtraMessageBox.Show("Δεν έχετε συμπληρώσει όλα τα απαραίτητα πεδία", "Μήνυμα Σφάλματος",
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    ' The count includes the edited row itself, hence the threshold of 1 when
                    ' editing and 0 when adding. For example, adding while one other service holds
                    ' the item gives 1 > 0, which asks. Editing while one other service also holds
                    ' it gives 2 > 1, which asks.
                    If CInt(Mod_SQL_Functions.RETURN_SINGLE_VALUE("SELECT COUNT(nr01) FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01_i00 = '" & LUE_Eidh_ERP.EditValue.ToString & "'")) > If(Do_Edit, 1, 0) Then
                        If XtraMessageBox.Show("Το είδος αποθήκης υπάρχει ήδη σε άλλη υπηρεσία. Θέλετε να προχωρήσετε ? ", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                            Exit Sub
                        End If
                    End If

                    Select Case Do_Edit
                        Case True

                            ' Text is cut to 200 or 1500 characters and escaped before quoting.
                            ' Concatenating the Boolean writes an unquoted True or False. With
                            ' fragmentation off, the fragmentation key is stored as '0'.
                            Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_syndromes_yphresies SET 
perigrafh                   = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Perigrafh.Text, 200)) & "', 
aitiologia_timologiou       = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Aitiologia_Timologhshs.Text, 200)) & "', 
plhrhs_perigrafh            = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(Memo_Plhrhs_Perigrafh.Text, 1500)) & "', 
Periodos_Pos                = '" & Spin_Periodikothta.Value.ToString & "', 
Periodos_Type               = '" & Mod_Functions.EscapeSTR(COMBO_Periodikothta.Text) & "', 
Katakermatismos_Enabled     =  " & CHK_Katakermatismos.Checked & ", 
nr01_eidous_katakermatismou = '" & If(CHK_Katakermatismos.Checked, LUE_Eidh_Katakermatismou.EditValue.ToString, "0") & "', 
enabled                     = '" & If(CHK_Enabled.Checked, "1", "0") & "', 
nr01_i00                    = '" & LUE_Eidh_ERP.EditValue.ToString & "', 
" & Mod_SQL_Functions.GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")

                        Case Else

                            ' The column list and the VALUES list must stay in the same order.
                            ' GET_REM_For_ERP_Insert has to supply the six rem values in the order
                            ' listed. The trailing SELECT LAST_INSERT_ID() returns the new key
                            ' from the same batch.
                            Dim Q As String = "INSERT INTO [DEM_DB].m0_syndromes_yphresies (
                                perigrafh, aitiologia_timologiou, plhrhs_perigrafh, Periodos_Pos, Periodos_Type, katakermatismos_Enabled, nr01_eidous_katakermatismou, enabled, nr01_i00,
                                remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Perigrafh.Text, 200)) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Aitiologia_Timologhshs.Text, 200)) & "', 
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(Memo_Plhrhs_Perigrafh.Text, 1500)) & "', 
'" & Spin_Periodikothta.Value.ToString & "', 
'" & Mod_Functions.EscapeSTR(COMBO_Periodikothta.Text) & "', 
" & CHK_Katakermatismos.Checked & ", 
'" & If(CHK_Katakermatismos.Checked, LUE_Eidh_Katakermatismou.EditValue.ToString, "0") & "', 
'" & If(CHK_Enabled.Checked, "1", "0") & "', 
'" & LUE_Eidh_ERP.EditValue.ToString & "', 
" & Mod_SQL_Functions.GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                            ' Last_Inserted_ID is assigned only on insert, so after an edit it
                            ' keeps whatever value it held before.
                            Last_Inserted_ID = Mod_SQL_Functions.DATABASE_UPDATE_RETURN_LAST_ID(Q)
                    End Select


                ' A fragmentation item needs only a description. The code and active flag come
                ' from the table or the checkbox.
                Case "2"
                    If TXT_Perigrafh.EditValue.ToString = "" Then
                        XtraMessageBox.Show("Δεν έχετε συμπληρώσει όλα τα απαραίτητα πεδία", "Μήνυμα Σφάλματος",
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    Select Case Do_Edit
                        Case True
                            Mod_SQL_Functions.DATABASE_UPDATE("UPDATE [DEM_DB].m0_syndromes_eidh_katakermatismou SET 
perigrafh = '" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Perigrafh.Text, 200)) & "', 
enabled   = '" & If(CHK_Enabled.Checked, "1", "0") & "', 
" & Mod_SQL_Functions.GET_REM_For_ERP_Update() & "WHERE nr01 = '" & Do_Edit_ID & "'")
                        Case Else
                            Dim Q As String = "INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou (
                                perigrafh, enabled,
                                remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & Mod_Functions.EscapeSTR(Mod_Functions.String_Limit(TXT_Perigrafh.Text, 200)) & "', 
'" & If(CHK_Enabled.Checked, "1", "0") & "', 
" & Mod_SQL_Functions.GET_REM_For_ERP_Insert() & "); SELECT LAST_INSERT_ID();"
                            Last_Inserted_ID = Mod_SQL_Functions.DATABASE_UPDATE_RETURN_LAST_ID(Q)
                    End Select
            End Select

            ' This line is reached only if no Exit Sub or exception occurred. It closes the form
            ' when it was shown with ShowDialog.
            DialogResult = DialogResult.OK

        Catch ex As Exception
            ' After an error the form stays open with the user's input intact, so the save can be
            ' retried.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbCrLf & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores each grid view's layout as bytes, keyed by this form's Name and the view's Name.
    ''' </summary>
    Private Sub Yphresies_Add_Edit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Only_Enabled.Checked = False

        ' COMMENT : Save Grid Layouts after closing
        For Each View As Object In Grid_List.ViewCollection
            ' A view that is not a BandedGridView makes TryCast return Nothing and throws here.
            ' The empty Catch then skips that view, so a failed save never blocks closing.
            Try
                Dim stream As New IO.MemoryStream()
                TryCast(View, BandedGridView).SaveLayoutToStream(stream)
                Mod_SQL_Functions.Save_Grid_Layout(Name, TryCast(View, BandedGridView).Name, stream.ToArray())
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Input panel for purchase price, sale price and a set of subscription codes. Its fields read
    ''' from My.Forms.Yphresies_Add_Edit, the default instance, not from whichever instance created
    ''' the panel.
    ''' </summary>
    Public Class Set_Prices_Layout : Inherits XtraUserControl
        ''' <summary>
        ''' Field initializers run before New, so both spins start with the default instance's
        ''' current prices.
        ''' </summary>
        Private ReadOnly Spin_Agora As New SpinEdit With {.BackColor = Color.Beige, .Value = My.Forms.Yphresies_Add_Edit.SPIN_i00_Tim_Agoras.Value, .ReadOnly = False}
        Private ReadOnly Spin_Pwlhsh As New SpinEdit With {.BackColor = Color.Beige, .Value = My.Forms.Yphresies_Add_Edit.SPIN_i00_Tim_Pwlhshs.Value, .ReadOnly = False}
        Private ReadOnly Code_List As New CheckedComboBoxEdit

        Public Sub New()
            ' The format shows group separators, two decimals and a euro sign. The range is
            ' clamped to 0 through 999999.
            CType(Spin_Agora.Properties, RepositoryItemSpinEdit).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            CType(Spin_Agora.Properties, RepositoryItemSpinEdit).DisplayFormat.FormatString = "####,0.00 €"
            Spin_Agora.Properties.MinValue = 0
            Spin_Agora.Properties.MaxValue = 999999

            CType(Spin_Pwlhsh.Properties, RepositoryItemSpinEdit).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            CType(Spin_Pwlhsh.Properties, RepositoryItemSpinEdit).DisplayFormat.FormatString = "####,0.00 €"
            Spin_Pwlhsh.Properties.MinValue = 0
            Spin_Pwlhsh.Properties.MaxValue = 999999

            ' The list shows the "Λίστα" column and yields the "Κωδ." values of View_Main. That
            ' table must already exist in the default instance's TMP_DataSet when the panel is
            ' built.
            Code_List.Properties.DisplayMember = "Λίστα"
            Code_List.Properties.ValueMember = "Κωδ."
            Code_List.Properties.DataSource = My.Forms.Yphresies_Add_Edit.TMP_DataSet.Tables("View_Main")
            ' Base sizes are multiplied by the main form's ratios. With X_Ratio 1.25, the 800
            ' minimum width becomes 1000.
            Code_List.Properties.PopupFormMinSize = New Size(CInt(800 * MainForm.X_Ratio), CInt(300 * MainForm.Y_Ratio))

            Dim LC = New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}
            LC.AddItem("Τιμή Αγοράς: ", Spin_Agora)
            LC.AddItem("Τιμή Πώλησης: ", Spin_Pwlhsh)
            LC.AddItem("Συνδρομές:", Code_List)

            LC.Select()

            Controls.Add(LC)

            ' The panel is 350 by 80 before scaling. It is converted with CInt, which rounds to
            ' the nearest integer.
            Height = CInt(80 * MainForm.Y_Ratio)
            Width = CInt(350 * MainForm.X_Ratio)
            AddHandler LC.VisibleChanged, AddressOf LC_Visible
        End Sub


        Private Sub LIST_Serials_DoubleClick(sender As Object, e As EventArgs)
        End Sub

        ''' <summary>
        ''' Returns exactly three strings in fixed order: purchase price, sale price, then the
        ''' checked codes. Callers index by position.
        ''' </summary>
        Public ReadOnly Property Selected_Codes As Generic.List(Of String)
            Get
                ' "F2" with the US number format always uses a point and two decimals, so 12.5
                ' becomes "12.50". With nothing checked, the third item is "".
                Return New List(Of String) From {Spin_Agora.Value.ToString("F2", My.Forms.Yphresies_Add_Edit.US_Culture.NumberFormat), Spin_Pwlhsh.Value.ToString("F2", My.Forms.Yphresies_Add_Edit.US_Culture.NumberFormat), If(Code_List.EditValue IsNot Nothing, Code_List.EditValue.ToString, "")}
            End Get
        End Property

        Private Sub LC_Visible(sender As Object, e As EventArgs)

        End Sub
    End Class
End Class
