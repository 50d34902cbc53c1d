Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports SelteVel_ERP_Manager.MainForm
Imports System.IO
Imports DevExpress.XtraSplashScreen
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.Utils.Frames
Imports DevExpress.Printing
Imports System.Drawing.Printing


Partial Public Class Astheneis
    Inherits DevExpress.XtraEditors.XtraForm

    '=========================================================================
    '                     GENERAL DATA AND FUNCTIONS INIT
    '=========================================================================

#Region "Asistant List Control - Locate"

    ' SEARCH 
    Private Sub Fr_Search_After_Add_Edit_GV_List(ID As Integer)

        ' Get Load Query
        Dim Load_Query As String = Query_GV_List

        ' Insert WHERE NR
        Load_Query = Load_Query.Replace("[%%WHERE%%]", "WHERE astheneis.nr01 = " & ID)
        ' Every placeholder in the query template has to be replaced here, or the token is sent to
        ' the server as part of the SQL.
        Load_Query = Load_Query.Replace("[%%HAVING%%]", "")
        ' Grouping by nr01 keeps the refresh at one row per patient, so the copy loop overwrites
        ' each matching cached row with that single result.
        Load_Query = Load_Query.Replace("[%%GROUP%%]", "GROUP BY astheneis.nr01")
        Load_Query = Load_Query.Replace("[%%ORDER%%]", "ORDER BY astheneis.nr01 DESC")

        ' Confidue Add To Main Form
        If (TMP_DataSet.Tables.Contains("View_Main_Edited_Rows")) Then TMP_DataSet.Tables.Remove("View_Main_Edited_Rows")
        ' DataSet.Tables.Add throws if a table with this name already exists, so the previous
        ' refresh result is removed first.
        TMP_DataSet.Tables.Add(RETURN_TABLE(Load_Query, "View_Main_Edited_Rows"))

    End Sub

#End Region

#Region "Asistant List Control - BUTTON ITEMS"

    ' EDIT RECORD LIST
    Private Sub BTN_Edit_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Edit_Record.ItemClick
        Fr_Edit_Record_GV_List()
    End Sub
    Private Sub Fr_Edit_Record_GV_List()

        ' VARS 
        Dim Rec_ID As Integer = -1
        Dim Focused_Row_Handle As Integer

        ' Finally also runs on every Exit Sub inside this Try, so unlock and Dispose run on the
        ' early exits too.
        Try
            ' Check 
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse
               GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then

                ' Show Message 
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος",
                                 MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub

            End If

            ' GET DATA
            Focused_Row_Handle = GV_List.FocusedRowHandle

            ' Get Selected Row Handles
            Rec_ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

            ' Lock Code
            If Lock_Record_For_Edit(SQL_Table_Name, Rec_ID) = False Then Exit Sub

            ' Show The Form
            Astheneis_Add_Edit.Do_Edit = True
            Astheneis_Add_Edit.Do_Edit_ID = Rec_ID
            ' The list is refreshed only when the edit dialog returns OK, so a cancelled edit
            ' leaves the cached row untouched.
            If (Astheneis_Add_Edit.ShowDialog() = DialogResult.OK) Then

                ' Search Clear And Search
                Fr_Search_After_Add_Edit_GV_List(Rec_ID)

                ' Search In Dataset
                For Each R As DataRow In TMP_DataSet.Tables("View_Main_Edited_Rows").Rows

                    ' The column name contains a period, so it must be bracketed in the DataTable
                    ' filter expression.
                    Dim Row_Array() As DataRow = TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Rec_ID)
                    For Each R2 As DataRow In Row_Array
                        Dim Row_Index = TMP_DataSet.Tables("View_Main").Rows.IndexOf(R2)
                        ' Overwrites the cached row in place with the refreshed row. This relies
                        ' on View_Main_Edited_Rows having the same columns in the same order as
                        ' View_Main, which holds only while both are built from Query_GV_List.
                        If Row_Index >= 0 Then TMP_DataSet.Tables("View_Main").Rows(Row_Index).ItemArray = R.ItemArray
                    Next

                Next

            End If

        Catch ex As Exception

            ' Show Error Message (Optional)
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Edit_Record_GV_List)." & Chr(13) & Chr(10) &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)


        Finally

            ' Release Record Locked 
            Unlock_Record_After_Edit(SQL_Table_Name, Rec_ID)

            ' Dispose the from 
            Astheneis_Add_Edit.Dispose()

        End Try


    End Sub

    ' REMOVE RECORD LIST
    Private Sub BTN_Remove_Record_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Remove_Record.ItemClick
        Fr_Remove_Record_GV_List()
    End Sub
    Private Sub Fr_Remove_Record_GV_List()

        ' Starts at -1 so the Finally unlock has a value even when the failure comes before the ID
        ' is read.
        Dim Rec_ID As Integer = -1

        Try
            ' The same guard as in edit. A missing focused row or an empty code stops the delete
            ' before anything is locked.
            If Query_GV_List = "" OrElse GV_List.RowCount < 1 OrElse GV_List.FocusedRowHandle < 0 OrElse
               GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.").ToString = "" Then

                ' Show Message 
                XtraMessageBox.Show(Me, "Δεν έχετε επιλέξει εγγραφή.", "Μήνυμα Σφάλματος",
                             MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub

            End If

            Dim Focused_Row_Handle = GV_List.FocusedRowHandle
            Rec_ID = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

            ' Lock Record For Edit
            If Lock_Record_For_Edit(SQL_Table_Name, Rec_ID) = False Then Exit Sub

            ' Confirm First
            If XtraMessageBox.Show("Θέλετε να διαγράψετε τα στοιχεία του ασθενούς [Κωδ. " & Rec_ID & "] και όλες τις συχετισμένες κινήσεις ?",
                                   "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                ' Second Confirm
                If XtraMessageBox.Show("Η κίνηση είνα οριστική και αμετάκλητη. Θέλετε να προχωρήσετε ?",
                                       "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                    ' The cached rows are removed only after this call, so if it throws, the list
                    ' still shows the record.
                    DATABASE_DELETE("DELETE FROM [DEM_DB]." & SQL_Table_Name & " WHERE nr01 = '" & Rec_ID & "'")

                    ' Remove From Table
                    For Each R As DataRow In TMP_DataSet.Tables("View_Main").Select("[Κωδ.] = " & Rec_ID)
                        ' Select returns an array rather than a live view, so removing rows inside
                        ' this loop does not change the collection being iterated.
                        TMP_DataSet.Tables("View_Main").Rows.Remove(R)
                    Next

                    ' Show Message 
                    XtraMessageBox.Show(Me, "Η διαγραφή ολοκληρώθηκε επιτυχώς.", "Μήνυμα Ενημέρωσης",
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            Else

                ' UnLock 
                Unlock_Record_After_Edit(SQL_Table_Name, Rec_ID)
            End If

        Catch ex As Exception

            ' Show Error Message (Optional)
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Remove_Record_GV_List). // ID = " & Rec_ID & Chr(13) & Chr(10) &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' UnLock Child
            Unlock_Record_After_Edit(SQL_Table_Name, Rec_ID)

        End Try

    End Sub

#End Region

    '=========================================================================
    '                           SPECIAL CONTROLS 
    '=========================================================================

#Region "SPECIAL CONTROLS"

    ' ECONOMICS
    Private Sub ButtonEdit_Economics_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

        ' This lock is written straight to m0_locked_recs under the table name m1_doctors instead
        ' of using SQL_Table_Name.
        Try
            ' Check 
            If (GV_List.RowCount < 1) Then Exit Sub

            ' Get ID 
            Dim Rec_ID As Integer = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Κωδ.")

            ' Check Edit 
            RETURN_SINGLE_VALUE("SELECT user from [DEM_DB].m0_locked_recs WHERE Table_Name = 'm1_doctors' AND Rec_Num = '" & Rec_ID & "'")

            ' Escaped User Name
            Dim Safe_User As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(MainForm.Username, ""))

            ' Lock Record 
            DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_locked_recs (Table_Name, User, Rec_Num, remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES" & Chr(13) & Chr(10) &
                            "                    ('m1_doctors', '" & Safe_User & "', '" & Rec_ID & "', " & GET_REM_For_ERP_Insert() & ")")

            ' Show Data
            Doctors_Economics.Doctor_Code = Rec_ID.ToString
            ' The dialog title name is surname and first name joined by one space.
            Doctors_Economics.Doctor_Name = GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Επώνυμο").ToString & " " & GV_List.GetRowCellValue(GV_List.FocusedRowHandle, "Όνομα").ToString
            Doctors_Economics.ShowDialog()

            ' Unlock 
            DATABASE_DELETE("DELETE FROM [DEM_DB].m0_locked_recs WHERE Table_Name = 'm1_doctors' AND Rec_Num = '" & Rec_ID & "' AND User = '" & Safe_User & "'")


        Catch ex As Exception

            ' Show Error Message (Optional)
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (ButtonEdit_Economics_ButtonClick)." & Chr(13) & Chr(10) &
                            "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""),
                            "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub


#End Region

#Region "Doctors Reports"

    ' PK List
    Private Sub BTN_Report_1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BTN_Report_1.ItemClick

        ' Show Diag 
        Doctors_Report.ShowDialog()

    End Sub

#End Region

#Region "Control Buttons"

    ' FORM CLOSING 
    Private Sub Astheneis_List_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Uncheck Search Button
        Chk_Show_Find.Checked = False
        ' Both toggles are cleared before the layouts are saved, presumably so the find panel and
        ' row filters are not kept in the stored layout.
        Chk_Show_Row_Filters.Checked = False

        ' Save The Grid Settings 
        For Each View_Enum As Object In Grid_List.ViewCollection
            ' Each view is saved in its own Try. A view that is not a BandedGridView makes TryCast
            ' return Nothing, and the empty Catch skips it without stopping the others.
            Try
                ' Save The Data
                Dim TmpEdit = New MemoryStream()
                TryCast(View_Enum, BandedGridView).SaveLayoutToStream(TmpEdit)
                Save_Grid_Layout(Name, TryCast(View_Enum, BandedGridView).Name, TmpEdit.GetBuffer)
            Catch ex As Exception
            End Try
        Next

        ' Dispose The From to stop background functions processing
        Me.Dispose()

    End Sub

#End Region

#Region "Message UC"

    ' GENERAL 
    Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        ''' <summary>
        ''' These initial controls are replaced in the constructor. ReadOnly fields may still be
        ''' assigned there.
        ''' </summary>
        Private ReadOnly Question_Label1 As DevExpress.XtraEditors.LabelControl = New LabelControl
        Private ReadOnly Question_Label2 As DevExpress.XtraEditors.LabelControl = New LabelControl
        Private ReadOnly Question_Label3 As DevExpress.XtraEditors.LabelControl = New LabelControl
        Private ReadOnly Question_Label4 As DevExpress.XtraEditors.LabelControl = New LabelControl
        Private ReadOnly RDG_Type As RadioGroup = New RadioGroup

        Public Sub New()

            ' Esstential For Localization 
            Dim Control_Layout As New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}

            ' Labels And Edits ------------------------------------
            Question_Label1 = New LabelControl With {
                .Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & Chr(13) & Chr(10),
                .AutoSizeMode = LabelAutoSizeMode.Vertical
            }

            ' Empty labels act as vertical spacers between the question, the choices and the
            ' notes.
            Question_Label2 = New LabelControl With {
                .Text = ""
            }

            ' The default "1" must match the Value of Radio_1, so the prompt opens on the
            ' parent-list-only choice.
            RDG_Type = New RadioGroup With {
                .EditValue = "1"
            }

            Question_Label3 = New LabelControl With {
                .Text = ""
            }

            Question_Label4 = New LabelControl With {
                .Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & Chr(13) & Chr(10) &
                        "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & Chr(13) & Chr(10),
                .AutoSizeMode = LabelAutoSizeMode.Vertical,
                .ForeColor = Color.Blue
            }


            ' RADIO BUTTON
            Dim Radio_1 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                .Description = "Γονική Λίστα",
                .Value = "1"
            }
            Dim Radio_2 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {
                .Description = "Γονική και Θυγατρικές Λίστες",
                .Value = "2"
            }

            Me.RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {Radio_1, Radio_2})
            ' One column stacks the two choices vertically.
            Me.RDG_Type.Properties.Columns = 1

            ' Add Items
            Control_Layout.AddItem(String.Empty, Question_Label1)
            Control_Layout.AddItem(String.Empty, Question_Label2)
            Control_Layout.AddItem(" ", RDG_Type)
            Control_Layout.AddItem(String.Empty, Question_Label3)
            Control_Layout.AddItem("  ", Question_Label4)

            Me.Controls.Add(Control_Layout)

            ' Sizes are scaled by the main form ratios. For example, ratios of 1.5 give a height
            ' of 225 and a width of 750.
            Me.Height = 150 * MainForm.Y_Ratio
            Me.Width = 500 * MainForm.X_Ratio

        End Sub


        ''' <summary>
        ''' Returns "1" for parent list only or "2" for parent and sub-lists, matching the radio
        ''' item values.
        ''' </summary>
        Public ReadOnly Property RDG_Value() As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

    End Class

#End Region

End Class
