' Serves the sales form's grid copy commands, its customer-filter popup, layout saving on close,
' and a small dialog control for choosing export scope. Changing the category checklist rebuilds
' the customer table "Pelates" in TMP_DataSet from a database query and binds it to the customer
' checklist. Check states live in that table as "T"/"F" strings, which the ConvertCheckValue
' handler translates to and from booleans. Get_Checked_Pelates then turns the checked rows into a
' comma-joined description text in Popup_Pelates.EditValue and a comma-joined code list in its
' Tag.
Imports System.IO
Imports DevExpress.XtraEditors

Partial Public Class Pwlhseis_Akoustikwn
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Sets the clipboard mode on the focused view before every copy, because the formatted handler
    ''' below changes the same view option; whichever handler ran last leaves its mode in place.
    ''' </summary>
    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)

        Try

            ' ---------------------------------------------------------------------------------------------------------------------
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)

            ' ---------------------------------------------------------------------------------------------------------------------
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText


            ' ---------------------------------------------------------------------------------------------------------------------
            View.CopyToClipboard()

            ' ---------------------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)

        Try

            ' ---------------------------------------------------------------------------------------------------------------------
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(Grid_List.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)

            ' ---------------------------------------------------------------------------------------------------------------------
            View.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.Formatted


            ' ---------------------------------------------------------------------------------------------------------------------
            View.CopyToClipboard()

            ' ---------------------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub


#Region "Popup - Πελάτες "


    ''' <summary>
    ''' Any change to the selected categories rebuilds the customer list, which resets every
    ''' customer to checked.
    ''' </summary>
    Private Sub CHK_Kathgories_Pelatwn_EditValueChanged(sender As Object, e As EventArgs) Handles CHK_Kathgories_Pelatwn.EditValueChanged

        Fr_Combo_Pelates_Refresh()

    End Sub

    Private Sub Fr_Combo_Pelates_Refresh()

        Try
            ' The category EditValue is spliced into the IN list as it stands, so it must already
            ' be a comma-separated list of SQL values. When it is empty, '-1' keeps the IN list
            ' non-empty. Every row starts with Check_State 'T', so all loaded customers appear
            ' checked.
            Dim SQL_Cmd As String = "SELECT
				'T'						 AS `Check_State`,                
				nr01					 AS `Κωδικός`,
                CONCAT(nr01, ' - ', p19) AS `Περιγραφή`
            FROM [PEG_DB].a01
            WHERE p03 IN ( " & If(CHK_Kathgories_Pelatwn.EditValue.ToString <> "", CHK_Kathgories_Pelatwn.EditValue.ToString, "'-1'") & ") 
            ORDER BY p19"


            ' A DataSet refuses a second table with the same name, so the old "Pelates" table is
            ' removed before the new one is added.
            If TMP_DataSet.Tables.Contains("Pelates") Then
                TMP_DataSet.Tables.Remove("Pelates")
            End If

            TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_Cmd, "Pelates"))

            CHK_LB_Pelates.DisplayMember = "Περιγραφή"
            CHK_LB_Pelates.ValueMember = "Κωδικός"
            CHK_LB_Pelates.CheckMember = "Check_State"
            ' The display, value and check members are set before DataSource, so the list binds
            ' with the right columns.
            CHK_LB_Pelates.DataSource = TMP_DataSet.Tables("Pelates")

            ' Recomputes the popup text and codes, because the reloaded list has all of its rows
            ' checked.
            Get_Checked_Pelates()

        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Fr_Combo_Pelates_Refresh)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' The checklist's check column holds strings. On get, "T" becomes True and any other value
    ''' False. On set, True is written as "T" and False as "F". A Nothing value is left unchanged,
    ''' and conversion errors are ignored.
    ''' </summary>
    Private Sub CHK_LB_ConvertCheckValue(sender As Object, e As ConvertCheckValueEventArgs) Handles CHK_LB_Pelates.ConvertCheckValue

        Try

            If e.Value Is Nothing Then Exit Sub

            If e.IsGet Then
                e.Value = (e.Value.ToString = "T")
            End If

            If e.IsSet Then
                e.Value = If(CBool(e.Value), "T", "F")
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub BTN_Pelates_Check_Click(sender As Object, e As EventArgs) Handles BTN_Pelates_Check.Click

        CHK_LB_Pelates.CheckAll()

    End Sub

    Private Sub BTN_Pelates_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Pelates_Uncheck.Click

        CHK_LB_Pelates.UnCheckAll()

    End Sub

    ''' <summary>
    ''' Clears the search text in the popup and then rebuilds the summary from the items that are
    ''' checked when the popup loses focus.
    ''' </summary>
    Private Sub PopupContainerControl_Pelates_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Pelates.Leave

        SearchControl_Pelates.ClearFilter()
        Call Get_Checked_Pelates()

    End Sub

    ''' <summary>
    ''' Each checked row adds "value, " to both strings, and the trailing two characters are cut
    ''' off. For codes 10 and 20, "10, 20, " becomes "10, 20". A single code 7 gives "7, ", length
    ''' 3, which becomes "7". With nothing checked, EditValue and Tag remain "".
    ''' </summary>
    Private Sub Get_Checked_Pelates()

        Dim S_Kwdikos As String = ""
        Dim S_Perigrafh As String = ""


        For Each Row As DataRowView In CHK_LB_Pelates.CheckedItems

            S_Kwdikos += Row.Item("Κωδικός").ToString & ", "
            S_Perigrafh += Row.Item("Περιγραφή").ToString & ", "

        Next

        Popup_Pelates.EditValue = ""

        If S_Perigrafh <> "" AndAlso S_Perigrafh.Length > 2 Then
            Popup_Pelates.EditValue = S_Perigrafh.Substring(0, S_Perigrafh.Length - 2)
        End If

        Popup_Pelates.Tag = ""

        If S_Kwdikos <> "" AndAlso S_Kwdikos.Length > 2 Then
            Popup_Pelates.Tag = S_Kwdikos.Substring(0, S_Kwdikos.Length - 2)
        End If


    End Sub


#End Region


    ''' <summary>
    ''' The find and row-filter toggles are switched off before any layout is saved. Each view is
    ''' cast to BandedGridView, serialized to memory, and saved under the form name and view name. A
    ''' failure on one view is ignored so the loop moves on to the next. The form disposes itself
    ''' afterwards.
    ''' </summary>
    Private Sub Pwlhseis_Akoustikwn_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False

        For Each Grid_View In Grid_List.ViewCollection

            Try
                Dim MemoStream1 As New MemoryStream()
                TryCast(Grid_View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).SaveLayoutToStream(MemoStream1)

                ' -------------------------------------------------------------------------------------------------------------------------------
                Call Save_Grid_Layout(Name, TryCast(Grid_View, DevExpress.XtraGrid.Views.BandedGrid.BandedGridView).Name, MemoStream1.ToArray())

            Catch ex As Exception

            End Try

        Next

        Dispose()

    End Sub

    ''' <summary>
    ''' Dialog content that asks whether an export should cover only the parent list or the parent
    ''' and its child lists. RDG_Value returns "1" for parent only and "2" for parent and children.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        Private ReadOnly Question_Label1 As New LabelControl
        Private ReadOnly Question_Label2 As New LabelControl
        Private ReadOnly Question_Label3 As New LabelControl
        Private ReadOnly Question_Label4 As New LabelControl
        Private ReadOnly RDG_Type As New RadioGroup

        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

        Public Sub New()
            Dim mainLayout As New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}


            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical}


            Question_Label2 = New LabelControl With {.Text = ""}


            ' Defaults to "1", so the parent-only option is preselected.
            RDG_Type = New RadioGroup With {.EditValue = "1"}


            Question_Label3 = New LabelControl With {.Text = ""}

            Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbNewLine & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbNewLine, .AutoSizeMode = LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}


            Dim Item_Parentos = New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}


            Dim Item_Parentos_Theugatrika = New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}


            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {Item_Parentos, Item_Parentos_Theugatrika})
            ' One column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1


            mainLayout.AddItem(String.Empty, Question_Label1)
            mainLayout.AddItem(String.Empty, Question_Label2)
            mainLayout.AddItem(" ", RDG_Type)
            mainLayout.AddItem(String.Empty, Question_Label3)
            mainLayout.AddItem("  ", Question_Label4)


            Controls.Add(mainLayout)

            ' The base size of 500 by 150 is scaled by the main form's ratios. For example, an
            ' X_Ratio of 1.25 gives a width of 625.
            Height = CInt(150 * My.Forms.MainForm.Y_Ratio)
            Width = CInt(500 * My.Forms.MainForm.X_Ratio)

        End Sub

    End Class


End Class
