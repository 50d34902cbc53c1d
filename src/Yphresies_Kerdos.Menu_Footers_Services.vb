' Adds grid helpers and a service picker to the profit form. Right-clicking a data cell replaces
' the row menu with a header toggle and two copy commands. The toggle and the clipboard options of
' both views share the Copy_Headers_Enabled flag. Selected footer cells get a bold font and a
' coloured border. Checked entries in CHK_LB_Yphresies are turned into the text and Tag of
' Popup_Yphresies, and each view's layout is saved when the form closes.
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Text
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms

Partial Public Class Yphresies_Kerdos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shared by both footer draw handlers, so no font object is created on each paint.
    ''' </summary>
    Private Shared ReadOnly Footer_Font As New Font("Tahoma", 10, FontStyle.Bold)

    Private Sub GV_List_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GV_List.PopupMenuShowing, GV_Ananewseis.PopupMenuShowing
        Dim g As GridView = TryCast(sender, GridView)
        Try
            ' The menu is replaced only for data rows: group rows and invalid handles are
            ' negative, so RowHandle > -1 leaves their menus untouched.
            If (e.MenuType = GridMenuType.Row AndAlso e.HitInfo.Column IsNot Nothing AndAlso e.HitInfo.RowHandle > -1) Then
                e.Menu.Items.Clear()

                ' The check item starts from Copy_Headers_Enabled, so it shows the last choice
                ' each time the menu opens.
                e.Menu.Items.Add(New DXMenuCheckItem("Ενεργοποίηση Κεφαλίδων", Copy_Headers_Enabled, My.Resources.grid_16x16, AddressOf OnHeaders_Enabled_ItemCheck))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή", AddressOf OnCopy_PainText_ItemClick, My.Resources.copy_16x16))
                e.Menu.Items.Add(New DXMenuItem("Αντιγραφή (Formated)", AddressOf OnCopy_Formated_ItemClick, My.Resources.copy_16x16))
            End If

            If e.MenuType = GridMenuType.Column Then
                ' Views whose Name matches neither case keep the full column menu; both cases hide
                ' the same two column-chooser entries.
                Select Case g.Name.ToString
                    '---------------------Grid Collection Right Control Click-------------------------------------------------'
                    Case "View_Main"
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnShowMoreColumns)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnColumnCustomization)
                    Case "View_Ananewseis"
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnShowMoreColumns)
                        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuColumnColumnCustomization)
                End Select
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GV_List_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_List.ShowCustomizationForm, GV_Ananewseis.ShowCustomizationForm
        Dim g As GridView = TryCast(sender, GridView)
        g.CustomizationForm.BackColor = Color.LightYellow
        g.CustomizationForm.Text = "Διαχείριση Στηλών"
    End Sub

    Private Sub GV_List_CustomDrawFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawFooterCell, GV_Ananewseis.CustomDrawFooterCell
        Try
            If Not e.Column.Visible Then Return
            ' Columns that are hidden or not in this list return with Handled still False, so the
            ' grid paints them normally.
            If Not (New String() {"Έτος", "Σύνολο Ανανεώσεων", "Σύνολο Ποσοτήτων", "Αγορές", "Πωλήσεις", "Κέρδος", "Ποσοστό Κέρδους"}).Contains(e.Column.FieldName) Then Return

            ' The default paint runs first, then is painted over. Filling the whole bounds blue
            ' and then the area shrunk by one pixel leaves a 1-pixel border; for example, 100x20
            ' bounds give a 98x18 inner area.
            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)
            Dim New_Font As Font = Footer_Font
            e.Graphics.FillRectangle(Brushes.Blue, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), r)
            e.Appearance.Font = New_Font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)

            ' Setting Handled stops the grid from painting the cell again over this drawing.
            e.Handled = True
        Catch Ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as the total footer handler but draws the group footer cells, using a
    ''' red border instead of blue.
    ''' </summary>
    Private Sub GV_List_CustomDrawRowFooterCell(sender As Object, e As FooterCellCustomDrawEventArgs) Handles GV_List.CustomDrawRowFooterCell, GV_Ananewseis.CustomDrawRowFooterCell
        Try
            If Not e.Column.Visible Then Return
            If Not (New String() {"Έτος", "Σύνολο Ανανεώσεων", "Σύνολο Ποσοτήτων", "Αγορές", "Πωλήσεις", "Κέρδος", "Ποσοστό Κέρδους"}).Contains(e.Column.FieldName) Then Return


            e.DefaultDraw()
            Dim r As Rectangle = e.Bounds
            r.Inflate(-1, -1)
            Dim New_Font As Font = Footer_Font
            e.Graphics.FillRectangle(Brushes.Red, e.Bounds)
            e.Graphics.FillRectangle(e.Cache.GetSolidBrush(e.Column.AppearanceHeader.BackColor), r)
            e.Appearance.Font = New_Font
            e.Appearance.DrawString(e.Cache, e.Info.DisplayText, r)

            e.Handled = True
        Catch Ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the item's new Checked state and applies it to the flag and to both views, so every
    ''' copy path uses the same header setting.
    ''' </summary>
    Private Sub OnHeaders_Enabled_ItemCheck(sender As Object, e As EventArgs)
        Dim Item As DXMenuCheckItem = TryCast(sender, DXMenuCheckItem)
        If Item.Checked Then
            Copy_Headers_Enabled = True
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
            GV_Ananewseis.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.True
        Else
            Copy_Headers_Enabled = False
            GV_List.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
            GV_Ananewseis.OptionsClipboard.CopyColumnHeaders = DefaultBoolean.False
        End If
    End Sub

    Private Sub OnCopy_PainText_ItemClick(sender As Object, e As EventArgs)
        Try
            ' Copies from whichever view in Grid_List has focus, not always the one whose menu was
            ' opened. A focused view that is not a GridView leaves View as Nothing, and the
            ' resulting exception reaches the message box.
            Dim View As GridView = (TryCast(Grid_List.FocusedView, GridView))
            ' ClipboardMode is set on every copy because the plain and formatted commands change
            ' the same option on the view.
            View.OptionsClipboard.ClipboardMode = ClipboardMode.PlainText
            View.CopyToClipboard()
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_PainText_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & Ex.Message & " " & Ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnCopy_Formated_ItemClick(sender As Object, e As EventArgs)
        Try
            Dim View As GridView = (TryCast(Grid_List.FocusedView, GridView))
            View.OptionsClipboard.ClipboardMode = ClipboardMode.Formatted
            View.CopyToClipboard()
        Catch Ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_Formated_ItemClick)." & Chr(13) & Chr(10) & "Σφάλμα: " & Ex.Message & " " & Ex.InnerException?.ToString, "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Joins the checked rows in CheckedItems order. For example, rows (Κωδικός 3, "A") and (7,
    ''' "B") give the text "A, B" and the Tag "3, 7". With nothing checked, both become empty
    ''' strings.
    ''' </summary>
    Private Sub Get_Checked_Yphresies()
        Dim Checked_Items_Names As New List(Of String)
        Dim Checked_Items_ID As New List(Of String)

        For Each Checked_Item As Object In CHK_LB_Yphresies.CheckedItems
            Dim Item As DataRowView = TryCast(Checked_Item, DataRowView)
            Checked_Items_Names.Add(Item("Περιγραφή").ToString.Trim)
            Checked_Items_ID.Add(Item("Κωδικός").ToString)
        Next
        Popup_Yphresies.EditValue = String.Join(", ", Checked_Items_Names)
        Popup_Yphresies.Tag = String.Join(", ", Checked_Items_ID)
    End Sub

    Private Sub Yphresies_Kerdos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' These two toggles are cleared before the layouts are written.
        Chk_Show_Find.Checked = False
        Chk_Show_Row_Filters.Checked = False
        ' Each view is stored under the form's Name together with the view's Name. A view that is
        ' not a BandedGridView makes TryCast return Nothing; the exception is swallowed and only
        ' that view's layout is skipped.
        For Each View In Grid_List.ViewCollection

            Try
                Dim Layout_Stream As New MemoryStream()
                TryCast(View, BandedGridView).SaveLayoutToStream(Layout_Stream)

                Save_Grid_Layout(Name, TryCast(View, BandedGridView).Name, Layout_Stream.ToArray())
            Catch ex As Exception
            End Try

        Next
        ' Called after every view's layout has been saved.
        Dispose()
    End Sub

    ''' <summary>
    ''' Maps the stored "T"/"F" text to the check state and back. Any other stored text reads as
    ''' unchecked, and a Nothing value is passed through unchanged.
    ''' </summary>
    Private Sub CHK_LB_Yphresies_ConvertCheckValue(sender As Object, e As ConvertCheckValueEventArgs) Handles CHK_LB_Yphresies.ConvertCheckValue
        Try
            If e.Value Is Nothing Then Return
            If e.IsGet Then
                e.Value = (e.Value.ToString = "T")
            End If

            If e.IsSet Then
                e.Value = If(CBool(e.Value), "T", "F")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BTN_Yphresies_Check_Click(sender As Object, e As EventArgs) Handles BTN_Yphresies_Check.Click
        CHK_LB_Yphresies.CheckAll()
    End Sub

    Private Sub BTN_Yphresies_Uncheck_Click(sender As Object, e As EventArgs) Handles BTN_Yphresies_Uncheck.Click
        CHK_LB_Yphresies.UnCheckAll()
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the popup: the search filter is cleared first, and then the summary
    ''' is rebuilt from the checked items.
    ''' </summary>
    Private Sub PopupContainerControl_Yphresies_Leave(sender As Object, e As EventArgs) Handles PopupContainerControl_Yphresies.Leave
        'ANCHOR Search Clear Filter
        SearchControl_Yphresies.ClearFilter()

        Get_Checked_Yphresies()
    End Sub

    ''' <summary>
    ''' Dialog body asking whether to export only the parent list ("1") or the parent with its child
    ''' lists ("2"); the caller reads the answer through RDG_Value.
    ''' </summary>
    Public Class MessageControl
        Inherits XtraUserControl
        Private ReadOnly Question_Label1 As LabelControl = New LabelControl
        Private ReadOnly Question_Label2 As LabelControl = New LabelControl
        Private ReadOnly Question_Label3 As LabelControl = New LabelControl
        Private ReadOnly Question_Label4 As LabelControl = New LabelControl
        Private ReadOnly RDG_Type As RadioGroup = New RadioGroup

        Public Sub New()
            ' Container for content to use in a Dialog 
            Dim MainLayoutControl As New DevExpress.XtraLayout.LayoutControl With {.Dock = DockStyle.Fill}
            Question_Label1 = New LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf, .AutoSizeMode = LabelAutoSizeMode.Vertical}
            Question_Label2 = New LabelControl With {.Text = String.Empty}

            ' Starts on "1", so the parent-only export is the default if the user changes nothing.
            RDG_Type = New RadioGroup With {.EditValue = "1"}
            Question_Label3 = New LabelControl With {.Text = String.Empty}
            Question_Label4 = New LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf, .AutoSizeMode = LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

            Dim Item_1 As RadioGroupItem = New RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim Item_2 As RadioGroupItem = New RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}
            RDG_Type.Properties.Items.AddRange(New RadioGroupItem() {Item_1, Item_2})
            ' A single column stacks the two options vertically.
            RDG_Type.Properties.Columns = 1

            MainLayoutControl.AddItem(String.Empty, Question_Label1)
            MainLayoutControl.AddItem(String.Empty, Question_Label2)
            MainLayoutControl.AddItem(" ", RDG_Type)
            MainLayoutControl.AddItem(String.Empty, Question_Label3)
            MainLayoutControl.AddItem("  ", Question_Label4)

            Controls.Add(MainLayoutControl)
            ' The base size of 500x150 is scaled by MainForm's ratios; for example, an X_Ratio of
            ' 1.25 gives a width of 625.
            Height = CInt(150 * MainForm.Y_Ratio)
            Width = CInt(500 * MainForm.X_Ratio)
        End Sub

        Public ReadOnly Property RDG_Value As String
            Get
                ' Returns the Value of the selected item as text, either "1" or "2".
                Return RDG_Type.EditValue.ToString
            End Get
        End Property
    End Class
End Class
