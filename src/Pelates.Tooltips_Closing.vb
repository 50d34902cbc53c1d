Imports System.ComponentModel
Imports System.Data.Common
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraGrid.Views.BandedGrid
Partial Public Class Pelates
    Inherits DevExpress.XtraEditors.XtraForm

    Public Class CellInfo

        Public RowHandle As Integer
        Public Col_Name As String
        Public MK As String


        Public Sub New(RowHandle As Integer, Col_Name As String, mk As String)
            Me.RowHandle = RowHandle
            Me.Col_Name = Col_Name
            Me.MK = mk
        End Sub
    End Class

#Region "Custom Tooltips"

    Private Sub ToolTipController1_GetActiveObjectInfo(sender As Object, e As ToolTipControllerGetActiveObjectInfoEventArgs) Handles ToolTipController1.GetActiveObjectInfo
        Try

            ' The controller may serve other controls too.
            If e.SelectedControl IsNot Grid_List Then Exit Sub

            Dim info As ToolTipControlInfo = Nothing
            'Get the view at the current mouse position
            Dim View As GridView = TryCast(Grid_List.GetViewAt(e.ControlMousePosition), GridView)
            If View Is Nothing Then Exit Sub
            'Get the View's element information that resides at the current position
            Dim hi As GridHitInfo = View.CalcHitInfo(e.ControlMousePosition)
            ' Negative handles are group and special rows, which have no dictionary entry.
            If hi.RowHandle < 0 Then Exit Sub


            If hi.HitTest = GridHitTest.RowCell Then
                'Supply tooltip information if the pointer is over a cell
                Dim col_name = hi.Column.FieldName.ToString
                ' The key joins the row's Κωδικός value, "[[]]" and the column's field name. If
                ' Κωδικός is null, ToString throws and the Catch leaves the cell without a
                ' tooltip.
                Dim key As String = View.GetRowCellValue(hi.RowHandle, "Κωδικός").ToString & "[[]]" & col_name
                If Fr_dictionary.ContainsKey(key) Then
                    ' Item 6 holds the original value. A list shorter than seven entries throws,
                    ' and the Catch suppresses the tooltip.
                    If Fr_dictionary(key)(6) IsNot Nothing Then
                        ' The tooltip object combines the hit type, the row handle and the
                        ' column's field name, so each cell has its own.
                        Dim o As Object = hi.HitTest.ToString() & hi.RowHandle.ToString() & col_name
                        Dim s As String = " Αρχική Τιμή: " & Fr_dictionary(key)(6).ToString
                        info = New ToolTipControlInfo(o, s)
                        info.IconType = ToolTipIconType.Hand
                        info.AllowHtmlText = DefaultBoolean.True
                    End If
                End If
            End If

            'Supply tooltip information if the pointer is over the required object
            If info IsNot Nothing Then e.Info = info
        Catch ex As Exception
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Cancels the close if unsaved records remain; otherwise it saves every view's layout and then
    ''' disposes the form.
    ''' </summary>
    Private Sub Pelates_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        '   Ελεγχος Αν Υπάρχουν Ανενημέρωτα Στοιχεία στο FREE RECORD
        If Not Fr_Save_Unsaved_Before_Close() Then
            e.Cancel = True
            Exit Sub
        End If

        Me.Chk_Show_Find.Checked = False
        Me.Chk_Show_Row_Filters.Checked = False

        '   Αποθήκευση Layout για Κάθε View
        For Each View As BandedGridView In Me.Grid_List.ViewCollection
            ' A view that fails to save shows its error, and the loop moves on to the next view
            ' without cancelling the close.
            Try
                Dim ms As New System.IO.MemoryStream
                Call View.SaveLayoutToStream(ms)
                Call Save_Grid_Layout(Me.Name, View.Name, ms.ToArray())
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Serial_Number_List_FormClosing). // Αδύνατη αποθήκευση View Layout [" & View.Name & "]" & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                                                  "Μήνυμα Σφάλματος", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End Try
        Next

        '   Αποδέσμευση Επιφάνειας Οθόνης
        If Not e.Cancel Then
            Me.Dispose()
        End If
    End Sub


End Class
