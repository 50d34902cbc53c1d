Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraDialogs
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class Yphresies
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Συγχώνευση Υπηρεσιών"

    ''' <summary>
    ''' Moves every contract and purchase of the focused service onto a service code the user types
    ''' in, then deletes the focused service. It then rebuilds the target's grid row and purchase
    ''' rows locally, so the grid changes without a full reload. Each check before the confirmations
    ''' exits without touching the database.
    ''' </summary>
    Private Sub BTN_Sygxwneysh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Sygxwneysh.ItemClick
        Try
            'Set Main GV
            Dim TMP_GV = TryCast(Grid_List.FocusedView, GridView)
            ' A merge starts only from the master view GV_List with a focused row that has a code.
            ' A focused detail view fails the name check.
            If TMP_GV.Name <> "GV_List" OrElse TMP_GV.RowCount < 1 OrElse TMP_GV.FocusedRowHandle < 0 OrElse TMP_GV.GetRowCellValue(TMP_GV.FocusedRowHandle, "ΜΚ").ToString = "" Then
                XtraMessageBox.Show("Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim Hold_Record_Code As Integer = CType(TMP_GV.GetRowCellValue(TMP_GV.FocusedRowHandle, "ΜΚ"), Integer)
            ' The handle is kept so the periodicity and split-sale columns are read from the same
            ' row after the dialogs.
            Dim Hold_Focused_Row_Index As Integer = TMP_GV.FocusedRowHandle

            Dim Text_Box As New SpinEdit
            ' The "f0" mask limits the editor to whole numbers, so the reply can be used as a
            ' service code.
            Text_Box.Properties.Mask.EditMask = "f0"

            Dim Input_Args As New XtraInputBoxArgs(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, 0, DefaultBoolean.Default)
            Input_Args.Caption = "Συχώνευση Υπηρεσιών"
            Input_Args.Prompt = "ΜΚ Υπηρεσίας (Όπου θα μεταφερθούν οι συσχετίσεις)"
            Input_Args.Editor = Text_Box
            Input_Args.DefaultResponse = "0"
            Input_Args.Buttons = {DialogResult.OK, DialogResult.Cancel}
            Input_Args.DefaultButtonIndex = 0
            ' Args_Showing gives the input box this form's icon.
            AddHandler Input_Args.Showing, AddressOf Args_Showing
            Dim User_Input = XtraInputBox.Show(Input_Args)

            ' A cancelled box returns Nothing and stops here.
            If User_Input Is Nothing Then Exit Sub

            ' Merging a service into itself is refused. The comparison is on text, so 15 entered
            ' against code 15 matches.
            If User_Input.ToString = Hold_Record_Code.ToString Then
                XtraMessageBox.Show("Ο κωδικός υπηρεσίας που ορίσατε είναι λανθασμένος.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim TMP_Value = RETURN_SINGLE_VALUE("SELECT Periodos_Type FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = '" & User_Input.ToString & "'")
            ' An empty result is taken to mean that no service has the entered code.
            If TMP_Value = "" Then
                XtraMessageBox.Show("Δεν βρέθηκε υπηρεσία με ΜΚ [" & User_Input.ToString & "].", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The target's periodicity from the database must equal the source's periodicity shown
            ' in the grid. Otherwise the merged contracts would renew on a different cycle.
            If TMP_Value <> TMP_GV.GetRowCellValue(Hold_Focused_Row_Index, TMP_GV.Columns("Περιοδικότητα Ανανέωσης")).ToString Then
                XtraMessageBox.Show("Οι υπηρεσίες έχουν διαφορετική περιοδικότητα ανανέωσης.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Hold_Katakermatismos = CType(RETURN_SINGLE_VALUE("SELECT Katakermatismos_Enabled FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = '" & User_Input.ToString & "'"), Boolean)
            ' Both services must agree on the split-sale flag, so the purchases keep the same kind
            ' of service.
            If Hold_Katakermatismos <> CType(TMP_GV.GetRowCellValue(Hold_Focused_Row_Index, TMP_GV.Columns("Πώληση με Κατακερματισμό")), Boolean) Then
                XtraMessageBox.Show("Οι υπηρεσίες έχουν διαφορετικό τύπου κατακερματισμού.", "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Stops if another user holds the source record.
            If Record_Is_Locked_By_User("m0_syndromes_yphresies", Hold_Record_Code) Then Exit Sub
            If XtraMessageBox.Show("Θέλετε να γίνει συγχώνευση Υπηρεσιών [" & Hold_Record_Code & "] -> [" & User_Input.ToString & "] ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?" & vbNewLine & "Καλό είναι να μην εργάζεται άλλος χρήστης στο κύκλωμα συνδρομών.", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

            Dim Query_Update As String
            'Ενημέρωσε τα συμβόλαια
            Query_Update = "UPDATE [DEM_DB].m0_syndromes SET nr01_yphresias = '" & User_Input.ToString & "', " & GET_REM_For_ERP_Update() & " WHERE nr01_yphresias = '" & Hold_Record_Code & "'"
            ' Contracts are moved before the source service is deleted. Running the delete first
            ' would leave contracts pointing at a code that no longer exists.
            DATABASE_UPDATE(Query_Update)

            'Διαγραφή υπηρεσιών
            DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes_yphresies WHERE nr01 = '" & Hold_Record_Code & "'")

            'Ενημέρωση Αγοράς Υπηρεσιών στο Family
            Query_Update = "UPDATE [DEM_DB].m0_syndromes_yphresies_agores SET nr01_yphresias = '" & User_Input.ToString & "' WHERE nr01_yphresias = '" & Hold_Record_Code & "'"
            ' Purchases are moved last, after the service row is gone.
            DATABASE_UPDATE(Query_Update)

            'Αφαίρεση υπηρεσίας από το DataSet
            Dim Hold_Index = TMP_DataSet.Tables("List").Rows.IndexOf(TMP_DataSet.Tables("List").Select("[ΜΚ]='" & Hold_Record_Code & "'")(0))
            TMP_DataSet.Tables("List").Rows.RemoveAt(Hold_Index)
            Hold_Index = TMP_DataSet.Tables("List").Rows.IndexOf(TMP_DataSet.Tables("List").Select("[ΜΚ]='" & User_Input.ToString & "'")(0))
            TMP_DataSet.Tables("List").Rows.RemoveAt(Hold_Index)

            'Εισαγωγή νέας εγγραφής
            Query_Update = Query_GV_List.Replace("[%%WHERE%%]", "WHERE Yphresies.nr01 = '" & User_Input.ToString & "'")
            Query_Update = Query_Update.Replace("[%%GROUPBY%%]", "GROUP BY Yphresies.nr01")
            Query_Update = Query_Update.Replace("[%%ORDER%%]", "ORDER BY Yphresies.nr01")
            ' DataSet table names must be unique, so the old scratch table is removed before the
            ' new one is added.
            If TMP_DataSet.Tables.Contains("Single_Row_Yphresia") Then TMP_DataSet.Tables.Remove("Single_Row_Yphresia")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query_Update, "Single_Row_Yphresia"))
            ' ImportRow copies the single fetched row into List by column name.
            TMP_DataSet.Tables("List").ImportRow(TMP_DataSet.Tables("Single_Row_Yphresia").Rows(0))

            'Αφαίρεση αγορών από το Dataset
            For Each TMP_Row_1 In TMP_DataSet.Tables("Agores").Select("[ΜΚ Υπηρεσίας] = " & Hold_Record_Code)
                TMP_DataSet.Tables("Agores").Rows.Remove(TMP_Row_1)
            Next

            For Each TMP_Row_2 In TMP_DataSet.Tables("Agores").Select("[ΜΚ Υπηρεσίας] = " & User_Input.ToString)
                TMP_DataSet.Tables("Agores").Rows.Remove(TMP_Row_2)
            Next

            'Εισαγωγή νέων αγορών
            Query_Update = Query_Update.Replace("[%%GROUPBY%%]", "")
            Query_Update = Query_Update.Replace("[%%ORDER%%]", "ORDER BY Hm_Agoras")

            If TMP_DataSet.Tables.Contains("Multiple_Rows_Agores") Then TMP_DataSet.Tables.Remove("Multiple_Rows_Agores")
            ' The rows loaded here are appended to Agores one by one below.
            TMP_DataSet.Tables.Add(RETURN_TABLE(Query_Update, "Multiple_Rows_Agores"))

            For Each TMP_Row_3 As DataRow In TMP_DataSet.Tables("Multiple_Rows_Agores").Rows
                TMP_DataSet.Tables("Agores").ImportRow(TMP_Row_3)
            Next

            'Εμφάνισε τρέχων Record
            Dim Hold_Current_RowHandle = TMP_DataSet.Tables("List").Rows.IndexOf(TMP_DataSet.Tables("List").Select("[ΜΚ]='" & User_Input.ToString & "'")(0))
            Dim Row_Handle As Integer = TMP_GV.GetRowHandle(Hold_Current_RowHandle)
            TMP_GV.ClearSelection()
            TMP_GV.SelectRow(Row_Handle)
            TMP_GV.FocusedRowHandle = Row_Handle
            TMP_GV.SetMasterRowExpanded(Row_Handle, "Agores", True)
        Catch ex As Exception
            ' This only reports the error. It does not reverse any database call that already ran.
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Sygxwneysh_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    Private Sub Args_Showing(sender As Object, e As XtraMessageShowingArgs)
        CType(e.Form, XtraForm).Icon = Icon
    End Sub

    Public Class MessageControl
        Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl

        Private ReadOnly RDG_Type As New RadioGroup
        ''' <summary>
        ''' Returns "1" for the parent list only or "2" for the parent and child lists. It stays "1"
        ''' until the user picks the other item.
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

        Public Sub New()
            'LayoutControl
            Dim TMP_Layout As New LayoutControl With {.Dock = DockStyle.Fill}

            'Label 1
            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical}

            'Label 2
            Question_Label2 = New LabelControl With {.Text = ""}

            'RadioGroup
            Dim RDG_Entry As New RadioGroup With {.EditValue = "1"}
            ' The new group replaces the one created by the field initializer. This assignment is
            ' allowed because it happens inside the constructor.
            RDG_Type = RDG_Entry
            Dim RDG_Parent As New RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim RDG_All As New RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange({RDG_Parent, RDG_All})
            ' One column stacks the two choices vertically.
            RDG_Type.Properties.Columns = 1

            'Label 3
            Question_Label3 = New LabelControl With {.Text = ""}

            'Label 4
            Dim Label4 As New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical}
            Label4.ForeColor = Color.Blue
            Question_Label4 = Label4

            'LayoutControl Fill
            TMP_Layout.AddItem(String.Empty, Question_Label1)
            TMP_Layout.AddItem(String.Empty, Question_Label2)
            TMP_Layout.AddItem(" ", RDG_Type)
            TMP_Layout.AddItem(String.Empty, Question_Label3)
            TMP_Layout.AddItem("  ", Question_Label4)
            Controls.Add(TMP_Layout)

            'Form Size
            Height = CType(150 * MainForm.Y_Ratio, Integer)
            Width = CType(500 * MainForm.X_Ratio, Integer)
        End Sub
    End Class

    Private Sub Yphresies_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Both panels are switched off before the layouts below are saved.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        ' Each view is saved on its own. A view that is not a BandedGridView gives Nothing from
        ' TryCast, and the empty Catch then skips just that view.
        For Each TMP_View In Grid_List.ViewCollection
            Try
                Dim MS1 As New MemoryStream
                TryCast(TMP_View, BandedGridView).SaveLayoutToStream(MS1)

                ' The layout is stored under this form's name and the view's name.
                Save_Grid_Layout(Name, TryCast(TMP_View, BandedGridView).Name, MS1.ToArray())
            Catch ex As Exception
            End Try
        Next

        Dispose()
    End Sub

    Private Sub BTN_Show_Kerdos_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTN_Show_Kerdos.ItemClick
        Try
            ' Opens the statistics form only for users who hold this permission.
            If Check_User_Access(MainForm.Username, "Διαχείριση Συνδρομητικών Υπηρεσιών", "Στατιστικό Ανανεώσεων Ανά Έτος") Then
                Yphresies_Kerdos.Show()
            Else
                XtraMessageBox.Show("Δεν έχετε δικαίωμα να χρησιμοποιήσετε αυτή την επιλογή.", "Μήνυμα Ενημέρωσης", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_Show_Kerdos_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
