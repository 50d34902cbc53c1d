Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports System.IO
Public Class Search_List_a01

#Region ""

    ''' <summary>
    ''' Set by the caller before the form loads. It seeds the find panel text. In VB a Nothing
    ''' string compares equal to "", so Nothing ends up as an empty filter.
    ''' </summary>
    Public Filter_String As String = ""
    ''' <summary>
    ''' Stays -1 unless OK reads an ID without error. The caller reads it after the dialog closes.
    ''' </summary>
    Public Return_ID As Integer = -1

#End Region

#Region "List"

    '----------------------------------------------------
    '                   Φόρμα Αναζήτησης
    '----------------------------------------------------

    Private Sub Search_List_a01_Load(sender As Object, e As EventArgs) Handles Me.Load
        List_Refresh()
    End Sub

    '-----------------
    '  List Refresh
    '-----------------
    Private Sub List_Refresh()

        ' Αρχικοποίηση του Grid-View GV_CON_Customers
        Fr_GV_CON_Customers_Arxikopoihsh()

        ' Εμφάνιση Δεδομένων στο Grid-View
        Load_SQL_Data()

        ' Εμφάνιση Aναζήτησης
        GV_a01.ShowFindPanel()

        ' Must run after Load_SQL_Data. Because the find panel behaves as a filter, this hides
        ' non-matching rows instead of only highlighting them.
        GV_a01.FindFilterText = If(Filter_String = "", "", Filter_String)

    End Sub

    '-------------------------------------------------------- 
    'Grid Initialization (Αρχικοποίηση του Grid-View GV_a01
    '-------------------------------------------------------- 
    Private Sub Fr_GV_CON_Customers_Arxikopoihsh()

        Try

            '----------------
            '  O P T I O N S
            '----------------

            Me.GV_a01.OptionsCustomization.AllowFilter = False
            ' Header filter buttons are off (AllowFilter = False), so users filter through the
            ' auto-filter row and the find panel.
            Me.GV_a01.OptionsCustomization.AllowRowSizing = False

            Me.GV_a01.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
            ' With auto width off, the fixed widths set below are kept, and the grid scrolls
            ' horizontally when they exceed its width.
            Me.GV_a01.OptionsView.ColumnAutoWidth = False
            Me.GV_a01.OptionsView.RowAutoHeight = True
            Me.GV_a01.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
            Me.GV_a01.OptionsView.ShowFooter = False
            Me.GV_a01.OptionsView.ShowAutoFilterRow = True
            Me.GV_a01.OptionsView.ShowGroupPanel = False
            Me.GV_a01.OptionsMenu.ShowGroupSummaryEditorItem = False

            ' --- Επιλογές φίλτρων
            Me.GV_a01.OptionsFilter.AllowFilterEditor = True                                ' Δυνατότητα επεξεργασίας/τροποποίησης φίλτρου
            Me.GV_a01.OptionsFilter.AllowColumnMRUFilterList = True                         ' Πλαίσιο επιλογής στο Grid-View με όλα τα δεδομένα της συγκεκριμένης στήλης ώστε να γίνει εφαρμογή φίλτρου
            Me.GV_a01.OptionsFilter.AllowMRUFilterList = True
            Me.GV_a01.OptionsFilter.AllowMultiSelectInCheckedFilterPopup = True             ' Πολλαπλή επιλογή στο φίλτρο
            Me.GV_a01.OptionsFilter.FilterEditorAllowCustomExpressions = DevExpress.Utils.DefaultBoolean.True       ' Επιτρέπει στον χρήστη να εισάγει custom expressions στο Filter Editor 

            Me.GV_a01.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
            Me.GV_a01.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDown
            ' The saved XML also carries view options. A restored layout therefore overrides the
            ' options set above, and changes here reach only users with no saved file or after a
            ' reset.
            Me.GV_a01.OptionsLayout.StoreAllOptions = True

            ' --- Επιλογή άλλης γραμμής πρέπει στο DataBase Update (όχι δυνατόν)
            Me.GV_a01.OptionsSelection.MultiSelect = False

            ' Set The Focused Row-Cell Appearance
            Me.GV_a01.Appearance.FocusedCell.ForeColor = Color.Blue
            Me.GV_a01.Appearance.FocusedRow.ForeColor = Color.Blue

            '--------------
            '  C O L U M N S
            '--------------

            Dim GV_a01_ID As New BandedGridColumn With {.FieldName = "ID", .Visible = True}
            ' Each FieldName must match the SQL alias character for character, including accents,
            ' dots and spaces. Otherwise the column binds to nothing and shows empty.
            Dim GV_a01_Eponimia As New BandedGridColumn With {.FieldName = "Επωνυμία", .Visible = True}
            Dim GV_a01_Dianaktiko As New BandedGridColumn With {.FieldName = "Διακριτικό", .Visible = True}
            Dim GV_a01_Onoma As New BandedGridColumn With {.FieldName = "Όνομα", .Visible = True}
            Dim GV_a01_Eponimo As New BandedGridColumn With {.FieldName = "Επώνυμο", .Visible = True}
            Dim GV_a01_Epaggelma As New BandedGridColumn With {.FieldName = "Επάγγελμα", .Visible = True}
            Dim GV_a01_AFM As New BandedGridColumn With {.FieldName = "Α.Φ.Μ", .Visible = True}
            Dim GV_a01_DOY As New BandedGridColumn With {.FieldName = "Δ.Ο.Υ", .Visible = True}
            Dim GV_a01_Poli_Perioxi As New BandedGridColumn With {.FieldName = "Πόλη / Περιοχή", .Visible = True}
            Dim GV_a01_Diefthinsi As New BandedGridColumn With {.FieldName = "Διεύθυνση", .Visible = True}
            Dim GV_a01_TK As New BandedGridColumn With {.FieldName = "Τ.Κ", .Visible = True}
            Dim GV_a01_Tel1 As New BandedGridColumn With {.FieldName = "Τηλέφωνο 1", .Visible = True}
            Dim GV_a01_Tel2 As New BandedGridColumn With {.FieldName = "Τηλέφωνο 2", .Visible = True}
            Dim GV_a01_Email As New BandedGridColumn With {.FieldName = "Email", .Visible = True}

            ' Set Columns Background Color (GC = Grid Column)
            GV_a01_ID.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_Eponimia.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_Dianaktiko.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_Onoma.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_Eponimo.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_Epaggelma.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_AFM.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_DOY.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_Poli_Perioxi.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_Diefthinsi.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_TK.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_Tel1.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_Tel2.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_Email.AppearanceHeader.BackColor = Color.SkyBlue

            '----------
            '  B A N D
            '----------
            Dim GV_a01_Band As New DevExpress.XtraGrid.Views.BandedGrid.GridBand With {.Caption = "Στοιχεία Πελατών ERP", .Name = "Στοιχεία Πελατών ERP", .VisibleIndex = 0}
            GV_a01_Band.AppearanceHeader.BackColor = Color.SkyBlue
            GV_a01_Band.ImageOptions.Image = My.Resources.grid_16x16

            ' Μηδενισμός Views
            Grid_a01.ViewCollection.Clear()

            ' Προσθήκη του Grid-View στο Grid "Grid_CON_Customers"
            If Not Grid_a01.ViewCollection.Contains(GV_a01) Then
                ' The Clear above empties the collection, so this test is always false and GV_a01
                ' is always re-added.
                Grid_a01.ViewCollection.Add(GV_a01)
            End If
            '------------------------------------------------------
            '  C O L U M N S - B A N D S   V A L U E S   A D D I N G
            '------------------------------------------------------
            ' Προσθήκη της Μπάντας και της Στήλης στο Grid-View GV_CON_Customers
            GV_a01.Bands.AddRange({GV_a01_Band})
            ' Προσθήκη της Στήλης στο Grid-View GV_a01
            GV_a01.Columns.AddRange({GV_a01_ID, GV_a01_Eponimia, GV_a01_Dianaktiko, GV_a01_Onoma, GV_a01_Eponimo, GV_a01_Epaggelma, GV_a01_AFM, GV_a01_DOY,
                                     GV_a01_Poli_Perioxi, GV_a01_Diefthinsi, GV_a01_TK, GV_a01_Tel1, GV_a01_Tel2, GV_a01_Email})
            ' Προσθήκη στοιχείων στήλης στη Μπάντα "Στοιχεία Πελατών ERP"
            GV_a01_Band.Columns.Add(GV_a01_ID)
            GV_a01_Band.Columns.Add(GV_a01_Eponimia)
            GV_a01_Band.Columns.Add(GV_a01_Dianaktiko)
            GV_a01_Band.Columns.Add(GV_a01_Onoma)
            GV_a01_Band.Columns.Add(GV_a01_Eponimo)
            GV_a01_Band.Columns.Add(GV_a01_Epaggelma)
            GV_a01_Band.Columns.Add(GV_a01_AFM)
            GV_a01_Band.Columns.Add(GV_a01_DOY)
            GV_a01_Band.Columns.Add(GV_a01_Poli_Perioxi)
            GV_a01_Band.Columns.Add(GV_a01_Diefthinsi)
            GV_a01_Band.Columns.Add(GV_a01_TK)
            GV_a01_Band.Columns.Add(GV_a01_Tel1)
            GV_a01_Band.Columns.Add(GV_a01_Tel2)
            GV_a01_Band.Columns.Add(GV_a01_Email)

            ' H E A D E R S 

            ' Ευθυγράμισε στο κέντρο (οριζόντια) κάθε επικεφαλίδα-στήλης
            For i As Integer = 0 To GV_a01.Bands.Count - 1
                GV_a01.Bands(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GV_a01.Bands(i).AppearanceHeader.FontStyleDelta = FontStyle.Bold
            Next

            ' Ευθυγράμισε στο κέντρο (οριζόντια) κάθε επικεφαλίδα-στήλης
            For i As Integer = 0 To GV_a01.Columns.Count - 1
                ' Every column is read-only, so clicks select rows instead of opening editors,
                ' leaving double-click free to confirm.
                GV_a01.Columns(i).OptionsColumn.AllowEdit = False
                GV_a01.Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Next

            ' Αποθήκευση αρχείου Grid Columns Width. Αν υπάρχει αρχείο φόρτωσέ το...αν δεν υπάρχει όρισε τις !!!ΑΠΑΡΑΙΤΗΤΕΣ!!!
            ' στήλες του Grid-View με το πλάτος που τελικά θέλουμε. Στήλες που υπάρχουν στο Grid-View αλλά όχι στον ορισμό,
            ' τα αρχείο Grid Columns Width θα προσθέσει όλα τα στοιχεία του. Π.χ. αν στο Grid-View δεν υπάρχει μια στήλη που 
            ' υπάρχει στο αρχεία Grid Columns Width, και εισαχθεί κατά το όρισμα στο View, τότε η στήλη θα εμφανιστεί στο View,
            ' εφόσον η δεύτερη γραμμή του ορισμού είναι εντολή εμφάνισης Visible = True της συγκεκριμένης στήλης που θα προστεθεί,
            ' διαφορετικά θα υπάρχει αλλά το χειριστής θα πρέπει να πάει στη Διαχείριση Στηλών για να την ορίσει ως Εμφανιζόμενη (Visible = True).   
            If Check_File_Exists(MainForm.MyDocs_Directory & "\" & "List_Of_a01_Grid_Layout.xml") Then
                ' The layout is restored only after the columns exist, so saved widths and
                ' visibility attach to them by name. The same path is built in three places and
                ' must stay identical.
                Me.GV_a01.RestoreLayoutFromXml(MainForm.MyDocs_Directory & "\" & "List_Of_a01_Grid_Layout.xml")
            Else
                ' Πρώτη ευκαιρία να εμφανιστεί το Grid !!!! Bορεί-να μην υπάρχουν τα μεγέθη στηλών, ορίζονται εδώ.
                GV_a01.Columns("ID").Width = 45
                ' The visible defaults add up to 1395 pixels (45 + 4×170 + 70 + 100 + 100 + 170 +
                ' 70 + 160). That is wider than the 1322-pixel grid at design size, so a
                ' horizontal scrollbar appears.
                GV_a01.Columns("Επωνυμία").Width = 170
                GV_a01.Columns("Διακριτικό").Width = 170
                GV_a01.Columns("Όνομα").Width = 170
                GV_a01.Columns("Επώνυμο").Width = 170
                GV_a01.Columns("Επάγγελμα").Width = 170
                GV_a01.Columns("Α.Φ.Μ").Width = 70
                GV_a01.Columns("Δ.Ο.Υ").Width = 100
                GV_a01.Columns("Πόλη / Περιοχή").Width = 100
                GV_a01.Columns("Διεύθυνση").Width = 170
                GV_a01.Columns("Τ.Κ").Width = 40
                GV_a01.Columns("Τηλέφωνο 1").Width = 70
                GV_a01.Columns("Τηλέφωνο 2").Width = 70
                GV_a01.Columns("Email").Width = 160

                ' Ανάλογης συμπεριφοράς για όσες στήλες Visible=True που θέλουμε να εμφανίζονται
                GV_a01.Columns("Επάγγελμα").Visible = False
                ' Hidden columns still exist, and the user can show them again from the column
                ' customization form.
                GV_a01.Columns("Τ.Κ").Visible = False
                GV_a01.Columns("Τηλέφωνο 2").Visible = False

            End If

        Catch ex As Exception

            ' After this message, List_Refresh still goes on to load data into whatever columns
            ' were built.
            MsgBox("Σφάλμα κατά την αρχικοποίηση λίστας (GV_CON_Customers)" & vbNewLine & vbNewLine _
                   & "Σφάλμα: " & ex.Message, MsgBoxStyle.Exclamation, "Μήνημα Σφάλματος")
        End Try
    End Sub

    '--------------------------------------- 
    'Loads Data from SQL to Grid-View (GV)
    '--------------------------------------- 
    Private Sub Load_SQL_Data()

        Try

            ' Φόρτωση του πίνακα Grid_CON_Customers με τα δεδομένα που εμφανίζονται στο Grid-View GV_CON_Customers
            Dim Customers_Table As DataTable = RETURN_TABLE("SELECT
                    nr01 AS `ID`,
                    p19  AS `Επωνυμία`,
                    p190 AS `Διακριτικό`,
                    p3   AS `Όνομα`,
                    p2   AS `Επώνυμο`,
                    p23  AS `Επάγγελμα`,
                    p20  AS `Α.Φ.Μ`,
                    p22  AS `Δ.Ο.Υ`,
                    p5   AS `Πόλη / Περιοχή`,
                    p4	 AS `Διεύθυνση`,
                    p7   AS `Τ.Κ`,
                    p8   AS `Τηλέφωνο 1`,
                    p9   AS `Τηλέφωνο 2`,
                    p01  AS `Email`
                FROM [PEG_DB].a01
                WHERE p0400 = FALSE", "")

            ' The aliases in the query become the DataTable column names that the grid columns
            ' bind to by FieldName.
            Grid_a01.DataSource = Customers_Table

        Catch ex As Exception
            ' With no data source, the grid is empty and OK has no row to read.
            Grid_a01.DataSource = Nothing
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Load_Data)." & vbNewLine & "Σφάλμα: " _
                       & ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '-------------------
    '  Restore Layout
    '-------------------
    Private Sub BTN_Restore_Layout_Click(sender As Object, e As EventArgs) Handles BTN_Restore_Layout.Click

        ' Διαγραφή αρχείου Layout
        If Check_File_Exists(MainForm.MyDocs_Directory & "\" & "List_Of_a01_Grid_Layout.xml") Then
            ' The file must be gone before List_Refresh, otherwise the refresh would restore the
            ' old layout instead of the defaults.
            File.Delete(MainForm.MyDocs_Directory & "\" & "List_Of_a01_Grid_Layout.xml")
        End If

        ' Καθαρισμός View
        GV_a01.Columns.Clear()
        ' Fr_GV_CON_Customers_Arxikopoihsh creates new column and band objects each time, so the
        ' old ones are removed first to avoid duplicates.
        GV_a01.Bands.Clear()

        ' Ανανέωση του Grid-View
        List_Refresh()

    End Sub

#End Region

#Region "Grid-View"

    '-------------------------------
    '  GV_a01 Procedures !!!!!!
    '-------------------------------

    '-------------------------------------------------
    '  Grid-View (GV) Popup Menu Removes Some Options 
    '-------------------------------------------------
    Private Sub GV_a01_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GV_a01.PopupMenuShowing
        ' The footer is hidden (ShowFooter = False), so the footer summary items are dropped from
        ' the menu.
        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterAverage)  ' Διακριτικό αθροιστικής προβολής Μέσου Όρου στο Footer της Popup
        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterMax)      ' Διακριτικό αθροιστικής προβολής Μεγίστης Τιμής στο Footer της Popup
        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterSum)      ' Διακριτικό αθροιστικής προβολής Αθροιστικής τιμής στο Footer της Popup
        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterMin)      ' Διακριτικό αθροιστικής προβολής Ελάχιστης Τιμής στο Footer της Popup
        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterCount)    ' Διακριτικό αθροιστικής προβολής Πλήθους τιμών στο Footer της Popup
        e.Menu.Remove(DevExpress.XtraGrid.Localization.GridStringId.MenuFooterNone)     ' Διακριτικό προβολής Καμίας Αθροιστικής πράξης στο Footer της Popup
    End Sub

    '---------------------------------------------------------------------------------------------
    '  Grid-View (GV_Xarak) Code which fired when the User click on the Close X Form's Upper Bar
    '---------------------------------------------------------------------------------------------
    Private Sub Search_List_a01_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' This runs on every close (OK, Cancel or the window button), so the current layout,
            ' including a fresh reset, is written back.
            Me.GV_a01.SaveLayoutToXml(MainForm.MyDocs_Directory & "\" & "List_Of_a01_Grid_Layout.xml")     ' Απόθήκευση διαρρύθμισης (layout) σε αρχείο
        Catch ex As Exception
            MsgBox("Αδύνατη αποθήκευση αρχείων Layout." & vbNewLine & vbNewLine _
                       & "Σφάλμα: " & ex.Message, MsgBoxStyle.Exclamation, "Μήνημα Σφάλματος")
        Finally
            ' Return_ID is a plain field that Dispose does not touch, so the caller can still read
            ' it after ShowDialog returns.
            Me.Dispose()
        End Try
    End Sub

    '---------------------------------------------------- 
    'Grid-View Custom Draw Column Header (Column Headers)
    '---------------------------------------------------- 
    Private Sub GV_a01_CustomDrawColumnHeader(sender As Object, e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles GV_a01.CustomDrawColumnHeader
        Try
            ' A Color left unset equals Nothing (Color.Empty). Only headers given a colour are
            ' recoloured, and only inside the customization form, so the column chooser matches
            ' the grid.
            If e.Info.CustomizationForm AndAlso (e.Column IsNot Nothing And e.Column.AppearanceHeader.BackColor <> Nothing) Then
                ' Any exception in this handler is ignored, leaving default drawing for that
                ' header.
                e.Appearance.BackColor = e.Column.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    '--------------------------------------------------- 
    'Grid-View Custom Draw Band Header (Band Headers)
    '--------------------------------------------------- 
    Private Sub GV_a01_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles GV_a01.CustomDrawBandHeader
        Try
            ' Same rule as for column headers: bands show their own SkyBlue in the customization
            ' form.
            If e.Info.CustomizationForm AndAlso (e.Band IsNot Nothing And e.Band.AppearanceHeader.BackColor <> Nothing) Then
                e.Appearance.BackColor = e.Band.AppearanceHeader.BackColor
                e.Info.AllowColoring = True
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Form's Buttons Procedures"

    '--------------------------
    '  Form's Buttons Actions
    '--------------------------

    Private Sub BTN_Cancel_Click(sender As Object, e As EventArgs) Handles BTN_Cancel.Click
        ' BTN_Cancel also has DialogResult.Cancel, so the dialog returns Cancel and Return_ID
        ' keeps -1.
        Me.Close()
    End Sub

    Private Sub BTN_OK_Click(sender As Object, e As EventArgs) Handles BTN_OK.Click

        Try
            ' If the read or the CInt conversion throws, Return_ID keeps its earlier value and
            ' DialogResult is not set, so the dialog stays open.
            Dim Focused_Handle As Integer = GV_a01.FocusedRowHandle
            Dim ID_Value As Object = If(GV_a01.IsDataRow(Focused_Handle), GV_a01.GetRowCellValue(Focused_Handle, "ID"), Nothing)
            If ID_Value Is Nothing OrElse IsDBNull(ID_Value) Then Exit Sub
            Return_ID = CInt(ID_Value)
            ' Setting DialogResult closes a modal form, which runs FormClosing and saves the
            ' layout.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (BTN_OK_Click)." & vbNewLine & "Σφάλμα: " _
                                & ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region


#Region "Various"

    Private Sub GV_a01_ShowCustomizationForm(sender As Object, e As EventArgs) Handles GV_a01.ShowCustomizationForm
        Try
            GV_a01.CustomizationForm.BackColor = System.Drawing.Color.LightYellow                   ' Ορίσμός χρώματος φόντου της φόρμας
            GV_a01.CustomizationForm.Text = "Διαχείριση Στηλών"                                     ' Ορισμός τίτλου επικεφαλίδας                   
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Double-click confirms through the same path as OK, using the focused row.
    ''' </summary>
    Private Sub GV_a01_DoubleClick(sender As Object, e As EventArgs) Handles GV_a01.DoubleClick
        ' Simulate Form "BTN_OK" Button Click
        BTN_OK.PerformClick()
    End Sub

#End Region

End Class
