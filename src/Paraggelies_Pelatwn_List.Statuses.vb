' Adds three pieces to the customer order list form: an embeddable question control for choosing
' export scope, handlers for the status checklist popup, and closing logic that stores grid
' layouts. Checking or unchecking statuses only changes the checklist; the popup editor's text and
' Tag are rebuilt when the popup container loses focus. On closing, the find panel and row filter
' options are switched off before each grid view's layout is saved.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Paraggelies_Pelatwn_List
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Control meant to be hosted in a message dialog; callers read RDG_Value afterwards to learn
    ''' whether only the parent list or also the expanded child lists should be exported.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl

        ''' <summary>
        ''' Returns "1" for parent list only or "2" for parent and child lists, matching the radio
        ''' item values.
        ''' </summary>
        Public ReadOnly Property RDG_Value As String
            Get
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

        Private ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly Question_Label3 As New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly Question_Label4 As New DevExpress.XtraEditors.LabelControl()
        Private ReadOnly RDG_Type As New DevExpress.XtraEditors.RadioGroup()

        Public Sub New()
            Dim layoutControl1 As New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}
            Question_Label1 = New DevExpress.XtraEditors.LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf, .AutoSizeMode = LabelAutoSizeMode.Vertical}
            Question_Label2 = New DevExpress.XtraEditors.LabelControl With {.Text = ""}
            ' Starting at "1" makes parent-only the default, so RDG_Value has a value even if the
            ' user never clicks.
            RDG_Type = New DevExpress.XtraEditors.RadioGroup With {.EditValue = "1"}
            Question_Label3 = New DevExpress.XtraEditors.LabelControl With {.Text = ""}
            Question_Label4 = New DevExpress.XtraEditors.LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf, .AutoSizeMode = LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

            Dim Item1 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim Item2 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}

            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {Item1, Item2})
            ' A single column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            layoutControl1.AddItem(String.Empty, Question_Label1)
            layoutControl1.AddItem(String.Empty, Question_Label2)

            ' Caption strings of spaces rather than empty strings shift these items' text slightly
            ' compared with the empty-caption labels.
            layoutControl1.AddItem(" ", RDG_Type)
            layoutControl1.AddItem(String.Empty, Question_Label3)
            layoutControl1.AddItem("  ", Question_Label4)
            Me.Controls.Add(layoutControl1)
            ' Base size of 150 by 500 is scaled by the main form's screen ratios.
            Me.Height = CInt(150 * MainForm.Y_Ratio)
            Me.Width = CInt(500 * MainForm.X_Ratio)
        End Sub
    End Class

#Region "Διαχείριση Καταστάσεων"

    Private Sub BTN_Katastaseis_Check_Click(sender As Object, e As EventArgs) Handles BTN_Katastaseis_Check.Click
        CHK_LB_Katastaseis.CheckAll()
    End Sub

    Private Sub BTN_Katastaseis_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Katastaseis_Uncheck.Click
        CHK_LB_Katastaseis.UnCheckAll()
    End Sub

    ''' <summary>
    ''' Clearing the search first keeps later filtering of the checklist from carrying over to the
    ''' next time the popup opens.
    ''' </summary>
    Private Sub PopupContainerControl_Katastaseis_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Katastaseis.Leave
        SearchControl_Katastaseis.ClearFilter()
        Get_Checked_Katastaseis()
    End Sub

    ''' <summary>
    ''' Builds two parallel comma lists from the checked rows: descriptions become the visible text
    ''' and codes go into Tag.
    ''' </summary>
    Private Sub Get_Checked_Katastaseis()
        Dim ID As String = ""
        Dim AllID As String = ""

        ' For example, rows with codes 3 and 7 give ID "3, 7, ", which is trimmed to "3, 7".
        For Each row As DataRowView In CHK_LB_Katastaseis.CheckedItems
            ID &= row("Κωδικός").ToString & ", "
            AllID &= row("Περιγραφή").ToString & ", "
        Next

        ' Both values are reset first, so with nothing checked the text and Tag end up as empty
        ' strings.
        Popup_Katastaseis.EditValue = ""
        If AllID <> "" Then
            ' Removes only the trailing ", " added after the last item.
            If AllID.Length > 2 Then
                Popup_Katastaseis.EditValue = AllID.Substring(0, AllID.Length - 2)
            End If
        End If

        Popup_Katastaseis.Tag = ""
        If ID <> "" Then
            If ID.Length > 2 Then
                Popup_Katastaseis.Tag = ID.Substring(0, ID.Length - 2)
            End If
        End If
    End Sub

#End Region

    Private Sub Paraggelies_Pelatwn_List_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False
        ' Each view gets its own try block, so one failed save does not stop the remaining views
        ' from being saved.
        For Each TmpView In Grid_List.ViewCollection
            '... And Save Grid Layout to DB
            Try
                Dim MStream As New IO.MemoryStream
                ' Views that are not BandedGridView produce Nothing here, and the resulting
                ' exception is swallowed by the empty Catch.
                Dim TV = TryCast(TmpView, BandedGridView)
                TV.SaveLayoutToStream(MStream)
                ' ToArray hands over only the bytes written, not the stream's whole internal buffer.
                Save_Grid_Layout(Name, TV.Name, MStream.ToArray())
            Catch ex As Exception
            End Try
        Next
        ' Disposes the form only after all layouts have been saved.
        Dispose()
    End Sub
End Class
