Imports System.Data.SqlTypes
Imports DevExpress.Data.ExpressionEditor
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Export
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting

Partial Public Class Eidh_Texn_Xar
    Inherits DevExpress.XtraEditors.XtraForm

    'Αυτόν τον πίνακα θα τον χρησιμοποιήσουμε για το Undo-Redo

    'Globals πινάκων που θα χρησιμοποιηθούν για το Cut-Paste

    'Βάζω σαν Global για να μπορώ να το τσεκάρω πότε θα μιλήσω

    'Αυτο Γίνεται TRUE όταν Ενεργοποιείται το Undo για να αποφευχθεί το αντίθετο Value Change

    'Dictionary για Images που διαβάζονται από το δίσκο από το Dictionary θα τα χρησιμοποιούμε
    'To Key αποτελείται από MK_Eidous

    Private Sub OnCopy_RTFText_ItemClick(sender As Object, e As EventArgs)
        Try

            'Temporary RTF
            Dim Temp_Rich As New DevExpress.XtraRichEdit.RichEditControl

            'Get the number of rows and columns that are selected.
            Dim Select_Cells() As DevExpress.XtraGrid.Views.Base.GridCell = GV_List.GetSelectedCells

            'Αρχικοποίησε το Count of cells και Column and Row
            Dim Prev_Row As Integer = Select_Cells(0).RowHandle
            Dim Prev_Col As String = Select_Cells(0).Column.ToString
            Temp_Rich.Document.HtmlText = GV_List.GetRowCellDisplayText(Select_Cells(0).RowHandle, Select_Cells(0).Column)

            'Επανέλαβε για όσα κελία υπάρχουν εκτός του πρώτου
            For A As Integer = 1 To Select_Cells.Count - 1
                'Σε περίπτωση που είχαμε αλλαγή γραμμής
                If Not Select_Cells(A).RowHandle = Prev_Row And
                           Select_Cells(A).Column.ToString = Prev_Col Then
                    'Αν Είσαι στην αρχή άσε, αν έχεις περιεχόμενο prev εγώ θα σου προσθέσω νεα γραμμή
                    Temp_Rich.Document.AppendHtmlText("<BR>")
                    Prev_Row = Select_Cells(A).RowHandle
                    Prev_Col = Select_Cells(A).Column.ToString
                End If
                'Σε περίπτωση που είχαμε αλλαγή στήλης δεν υπάρχει περίπτωση αφού είναι μονοστηλική
                'επιλογή

                'Πρόσθεσε το περιεχόμενο
                Temp_Rich.Document.AppendHtmlText(GV_List.GetRowCellDisplayText(Select_Cells(A).RowHandle, Select_Cells(A).Column))

            Next

            'After getting the content in temp rich, select all and get Rtft and Document Rich
            'Επέλεξε Όλα τα features του Temp_Rich
            Temp_Rich.SelectAll()
            'Αντέγραψε Ολα τα features του Temp_Rich
            Temp_Rich.Copy()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnCopy_RTFText_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub OnPaste_Text_ItemClick(sender As Object, e As EventArgs)
        Try

            'Για να αποφύγω τον αλγόριθμο προθέρμανσης του QTY που πατάει 3 φορές
            Custom_Paste_Perasmata = 0

            'Κάνε Cleanup της λίστας για το περιεχόμενο που γυρνάει ο grid στο Paste_Special
            Paste_List_Rows.Clear()
            Paste_List_Cols.Clear()

            'Το κάνει σε ένα χείμαρρο Plain Text
            GV_List.PasteFromClipboard()

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnPaste_Text_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnPaste_HTMLText_ItemClick(sender As Object, e As EventArgs)

        Try

            'Αν Δεν έχω εμφανιστεί εμφάνισέ το
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            'Άλλαξε κειμενο σε Wait Form
            SplashScreenManager1.SetWaitFormDescription("Επικόλληση τιμών σε εξέλιξη...")

            Dim ClipBoardObject As Object = Clipboard.GetDataObject.GetData(DataFormats.Html, True)

            If ClipBoardObject IsNot Nothing Then

                'Κράτα μόνο το περιεχόμενο του Fragment χωρίς την επικεφαλίδα του Clipboard
                Dim Html_Text As String = ClipBoardObject.ToString
                Dim Frag_Start As Integer = Html_Text.IndexOf("<!--StartFragment-->")
                Dim Frag_End As Integer = Html_Text.IndexOf("<!--EndFragment-->")
                If Frag_Start > -1 AndAlso Frag_End > Frag_Start Then
                    Frag_Start += "<!--StartFragment-->".Length
                    Html_Text = Html_Text.Substring(Frag_Start, Frag_End - Frag_Start)
                End If

                'Οι subs αυτο group εδω στο συγκεκριμένο msg δεν χρειάζονται περεταίρω αναφορά
                Paste_Cells = GV_List.GetSelectedCells

                'Εδώ γεμίζουμε την List με πλήρες καθορισμό ΜΚ και Όνομα
                'Πάντα ο επικολλών πίνακας δεν έχει Headers
                'Χρησιμοποιούμε ΜΚ & Column

                'Επαναλαμβάνεται για όσα κελία υπάρχει στην επιλογή
                Dim Cell_Index As Integer
                For Cell_Index = 0 To Paste_Cells.Count - 1
                    Paste_List_Rows.Add(GV_List.GetRowCellValue(Paste_Cells(Cell_Index).RowHandle, GV_List.Columns("ΜΚ")).ToString)
                    Paste_List_Cols.Add(Paste_Cells(Cell_Index).Column.ToString)
                Next

                'Same Loop to paste all values from Last position to First
                'To avoid PAste Special Infinite form
                'Vga apo deksia pano mexri na ftasei aristera
                For Paste_Index As Integer = Paste_List_Rows.Count - 1 To 0 Step -1

                    'Βρίσκει το select row στο allocated table
                    Dim Found_Row_Index As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Paste_List_Rows(Paste_Index).ToString)
                    If Found_Row_Index > -1 Then
                        'Αλλαγή selection στο πρώτο κελί και κάνει focus στο γκρουπ text το πρώτο κελί
                        'εδώ Δεν θα μείνω στο αησθητικό του προγράμματος
                        GV_List.FocusedColumn = GV_List.Columns(Paste_List_Cols(Paste_Index).ToString)
                        GV_List.FocusedRowHandle = Found_Row_Index
                        GV_List.ShowEditor()
                        If GV_List.ActiveEditor IsNot Nothing Then
                            GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = EditValueChangedFiringMode.Default
                            GV_List.ActiveEditor.EditValue = Html_Text
                        End If
                        GV_List.RefreshData()
                    End If

                Next Paste_Index

            End If
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnPaste_HTMLText_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'Κλείσε το Splash Screen αν δεν το έχει κλείσει ο Grouping
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If

            'Κάνε Cleanup της λίστας
            Paste_List_Rows.Clear()
            Paste_List_Cols.Clear()
        End Try

    End Sub

    Private Sub OnPaste_RTFText_ItemClick(sender As Object, e As EventArgs)

        Try

            'Αν Δεν έχω εμφανιστεί εμφάνισέ το
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            'Άλλαξε κειμενο σε Wait Form
            SplashScreenManager1.SetWaitFormDescription("Επικόλληση τιμών σε εξέλιξη...")

            Dim ClipBoardObject As Object = Clipboard.GetDataObject.GetData(DataFormats.Rtf, True)

            If ClipBoardObject IsNot Nothing Then

                'Temporary RTF
                Using Temp_Rich As New DevExpress.XtraRichEdit.RichEditControl
                'Έλυσε το πρόβλημα των Greek τύπου ΑΒΓΔ
                Temp_Rich.Options.Export.Html.Encoding = System.Text.Encoding.GetEncoding("Windows-1253")
                Temp_Rich.Document.RtfText = ClipBoardObject.ToString

                'Οι subs αυτο group εδω στο συγκεκριμένο msg δεν χρειάζονται περεταίρω αναφορά
                Paste_Cells = GV_List.GetSelectedCells

                'Εδώ γεμίζουμε την List με πλήρες καθορισμό ΜΚ και Όνομα
                'Πάντα ο επικολλών πίνακας δεν έχει Headers
                'Χρησιμοποιούμε ΜΚ & Column

                'Επαναλαμβάνεται για όσα κελία υπάρχει στην επιλογή
                Dim Cell_Index As Integer
                For Cell_Index = 0 To Paste_Cells.Count - 1
                    Paste_List_Rows.Add(GV_List.GetRowCellValue(Paste_Cells(Cell_Index).RowHandle, GV_List.Columns("ΜΚ")).ToString)
                    Paste_List_Cols.Add(Paste_Cells(Cell_Index).Column.ToString)
                Next

                'Same Loop to paste all values from Last position to First
                'To avoid PAste Special Infinite form
                'Vga apo deksia pano mexri na ftasei aristera
                For Paste_Index As Integer = Paste_List_Rows.Count - 1 To 0 Step -1

                    'Βρίσκει το select row στο allocated table
                    Dim Found_Row_Index As Integer = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Paste_List_Rows(Paste_Index).ToString)
                    If Found_Row_Index > -1 Then
                        'Αλλαγή selection στο πρώτο κελί και κάνει focus στο γκρουπ text το πρώτο κελί
                        'εδώ Δεν θα μείνω στο αησθητικό του προγράμματος
                        GV_List.FocusedColumn = GV_List.Columns(Paste_List_Cols(Paste_Index).ToString)
                        GV_List.FocusedRowHandle = Found_Row_Index
                        GV_List.ShowEditor()
                        If GV_List.ActiveEditor IsNot Nothing Then
                            GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = EditValueChangedFiringMode.Default
                            GV_List.ActiveEditor.EditValue = Temp_Rich.Document.HtmlText
                        End If
                        GV_List.RefreshData()
                    End If

                Next Paste_Index
                End Using

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnPaste_RTFText_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'Κλείσε το Splash Screen αν δκαι δεν έκλεισε αλλού
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
            Paste_List_Rows.Clear()
            Paste_List_Cols.Clear()
        End Try

    End Sub

    Private Sub OnREPEdit_ValueChanged(sender As Object, e As EventArgs)

        Try

            Dim REP_CellEditor As DXEditMenuItem = TryCast(sender, DXEditMenuItem)

            RibbonControl1.Manager.CloseMenus()

            'Αν είναι κλειστό εμφάνισε Splash Screen
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            'Άλλαξε κειμενο σε Wait Form
            SplashScreenManager1.SetWaitFormDescription("Μαζική τροποποίηση τιμών σε εξέλιξη...")

            Dim Select_Cells() As DevExpress.XtraGrid.Views.Base.GridCell = GV_List.GetSelectedCells

            Dim Var_Fieldname_List = New Generic.List(Of String)
            Dim Var_MK_List = New Generic.List(Of Integer)

            For Cell_Index As Integer = 0 To Select_Cells.Count - 1

                Var_Fieldname_List.Add(Select_Cells(Cell_Index).Column.FieldName.ToString)
                Var_MK_List.Add(CInt(GV_List.GetRowCellValue(Select_Cells(Cell_Index).RowHandle, GV_List.Columns("ΜΚ"))))

            Next

            For List_Index As Integer = 0 To Var_Fieldname_List.Count - 1

                GV_List.FocusedColumn = GV_List.Columns(Var_Fieldname_List(List_Index).ToString)
                GV_List.FocusedRowHandle = GV_List.LocateByDisplayText(0, GV_List.Columns("ΜΚ"), Var_MK_List(List_Index).ToString)
                GV_List.ShowEditor()

                If GV_List.ActiveEditor IsNot Nothing Then
                    If REP_CellEditor.EditValue IsNot Nothing Then
                        No_Need_To_Validate = True
                        GV_List.ActiveEditor.Properties.EditValueChangedFiringMode = EditValueChangedFiringMode.Default
                        GV_List.ActiveEditor.EditValue = REP_CellEditor.EditValue.ToString
                        GV_List.RefreshData()
                    End If
                End If

            Next List_Index


        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (OnREPEdit_ValueChanged)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            GV_List.ClearSelection()
            'Cleanup List at each Cell Edit
            Fr_Mark_Changed_Values()
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try

    End Sub

    Private Sub On_Image_Set_ItemClick(sender As Object, e As EventArgs)

        Try

            If Image_Set.ShowDialog() = DialogResult.OK Then

                Dim Selected_Image_Nr01 = Image_Set.Selected_Image_Nr01

                'Αν είναι πάνω από ένα rows librazoun όλα αρκεί να υπάρχει το Code
                'Και BatchId Fragment
                For Each row_art In GV_List.GetSelectedRows     'FocusedRowHandle στην περίπτωση αυτή θα μποροούσε να χρησιμοποιηθεί και αυτή

                    'Αν Έχει επιλεγεί για το συγκεκριμένο Code ΜΚ ετοιμαζόμαστε για update αλλιώς insert
                    Dim Art_MK As String = GV_List.GetRowCellValue(row_art, "ΜΚ").ToString

                    Dim LSelect_Nr_Dtb As String = RETURN_SINGLE_VALUE("SELECT nr01 FROM [DEM_DB].m0_image_apothikhs WHERE nr01_i00 = '" & Art_MK & "'")

                    If LSelect_Nr_Dtb = "" Then
                        DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_image_apothikhs (nr01_image, nr01_i00) VALUES (" & Selected_Image_Nr01 & ", " & Art_MK & ")")
                    Else
                        DATABASE_UPDATE("UPDATE [DEM_DB].m0_image_apothikhs SET nr01_image = " & Selected_Image_Nr01 & " WHERE nr01 = '" & LSelect_Nr_Dtb & "'")
                    End If

                    'Αν υπάρχει ήδη το Code ως Key στο Dictionary
                    If Dic_Images.ContainsKey(Art_MK) Then
                        'Αφαίρεσέ το για να σηκωθεί το allocated Image
                        Dic_Images.Remove(Art_MK)
                    End If

                    'Γράψε την Περιγραφή Στο Grid Column
                    GV_List.SetRowCellValue(row_art, "Περιγραφή Εικόνας", RETURN_SINGLE_VALUE("SELECT name FROM [DEM_DB].m0_image_gallery WHERE nr01 = '" & Selected_Image_Nr01 & "'"))
                Next

                'Ή αυτό ή το previous
                GV_List.LayoutChanged()

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (On_Image_Set_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Image_Set.Dispose()
        End Try

    End Sub

    Private Sub On_Image_Remove_ItemClick(sender As Object, e As EventArgs)

        Try

            If XtraMessageBox.Show("Να γίνει κατάργηση ?", "Μήνυμα Επιβεβαίωσης",
                               MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then

                'Αν είναι πάνω από ένα rows librazoun όλα αρκεί να υπάρχει το Code
                'Και BatchId Fragment
                For Each row_art In GV_List.GetSelectedRows     'FocusedRowHandle στην περίπτωση αυτή θα μποροούσε να χρησιμοποιηθεί και αυτή

                    Dim Art_MK As String = GV_List.GetRowCellValue(row_art, "ΜΚ").ToString

                    DATABASE_DELETE("DELETE FROM [DEM_DB].m0_image_apothikhs WHERE nr01_i00 = '" &
                                    Art_MK & "'")

                    'Αν υπάρχει ήδη το Code ως Key στο Dictionary
                    If Dic_Images.ContainsKey(Art_MK) Then
                        'Αφαίρεσέ το για να σηκωθεί το allocated Image
                        Dic_Images.Remove(Art_MK)
                    End If

                    'Γράψε την Περιγραφή Στο Grid Column
                    GV_List.SetRowCellValue(row_art, "Περιγραφή Εικόνας", "")
                Next

                'Ή αυτό ή το previous
                GV_List.LayoutChanged()

            End If

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (On_Image_Remove_ItemClick)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub GV_List_Undo_Value_Change(sender As Object, e As EventArgs)

        Try

            'Αν είναι Κλειστή Εμφάνισέ τη
            If Not SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.ShowWaitForm()
            End If
            'Άλλαξε κειμενο σε Wait Form
            SplashScreenManager1.SetWaitFormDescription("Επαναφορά τιμών σε εξέλιξη...")

            'Κάνε το Undo Active TRUE 
            Undo_Active = True

            Dim Select_Cells() As DevExpress.XtraGrid.Views.Base.GridCell = GV_List.GetSelectedCells

            GV_List.BeginSort()

            'Ανάγνωσε ένα-ένα τα selected cells
            For Cell_Index As Integer = 0 To Select_Cells.Count - 1

                Dim Var_Key = GV_List.GetRowCellValue(Select_Cells(Cell_Index).RowHandle, GV_List.Columns("ΜΚ")).ToString & "[[]]" & Select_Cells(Cell_Index).Column.FieldName.ToString
                'Αν υπάρχει το κελί στο Dictionary χειρίσου το
                If Fr_dictionary.ContainsKey(Var_Key) Then

                    '1 Πριν τα Όλα βλέπουμε το Original Value of Cell
                    Dim Original_Value = Fr_dictionary(Var_Key)(5).ToString

                    '2a Κάνε Remove το Πρώος το Στοιχείο από το Dic
                    Fr_dictionary.Remove(Var_Key)

                    '2b Γράψε την Original τιμή στο κελί
                    GV_List.SetRowCellValue(Select_Cells(Cell_Index).RowHandle, GV_List.Columns(Select_Cells(Cell_Index).Column.FieldName.ToString), Original_Value)

                End If

            Next

        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (GV_List_Undo_Value_Change)." & vbNewLine &
                                    "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                    "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'Cleanup selection
            GV_List.ClearSelection()
            Undo_Active = False
            GV_List.EndSort()
            Fr_Mark_Changed_Values()
            'Κλείσε το Splash Screen αν δεν το έχει κλείσει ο Grouping
            If SplashScreenManager1.IsSplashFormVisible Then
                SplashScreenManager1.CloseWaitForm()
            End If
        End Try

    End Sub

End Class
