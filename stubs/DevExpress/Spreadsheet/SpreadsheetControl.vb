' Stand-in for the DevExpress WinForms suite (DevExpress.XtraSpreadsheet: SpreadsheetControl), written from this program's calls.
' The control shows the active worksheet's cells, with their fill and font colours, in a read-only DataGridView.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Spreadsheet

Namespace DevExpress.XtraSpreadsheet

    Public Enum DocumentCapability
        [Default]
        Disabled
        Enabled
        Hidden
    End Enum

    Public Class SpreadsheetDocumentCapabilitiesOptions
        ''' <summary>
        ''' Undo is only stored and changes nothing in this stub; in DevExpress, Disabled or Hidden
        ''' turns off the control's undo.
        ''' </summary>
        Public Property Undo As DocumentCapability
    End Class

    Public Class SpreadsheetControlOptions
        Public ReadOnly Property DocumentCapabilities As New SpreadsheetDocumentCapabilitiesOptions()
    End Class

    Public Class SpreadsheetControl
        Inherits Control

        Private ReadOnly fGrid As New DataGridView()
        Private WithEvents fBook As WorkbookModel
        Private fShown As Worksheet

        Public Sub New()
            fGrid.Dock = DockStyle.Fill
            fGrid.ReadOnly = True
            fGrid.VirtualMode = True
            fGrid.AllowUserToAddRows = False
            fGrid.AllowUserToDeleteRows = False
            fGrid.AllowUserToResizeRows = False
            fGrid.RowHeadersWidth = 56
            fGrid.SelectionMode = DataGridViewSelectionMode.CellSelect
            AddHandler fGrid.CellValueNeeded, AddressOf Grid_CellValueNeeded
            AddHandler fGrid.CellFormatting, AddressOf Grid_CellFormatting
            AddHandler fGrid.RowPostPaint, AddressOf Grid_RowPostPaint
            Controls.Add(fGrid)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Options As New SpreadsheetControlOptions()

        ''' <summary>
        ''' ReadOnly is only stored here: the grid is always read-only whatever this holds, whereas
        ''' in DevExpress a False value lets the user edit cells.
        ''' </summary>
        Public Property [ReadOnly] As Boolean = False

        Public Property MenuManager As Object

        Public ReadOnly Property Document As IWorkbook
            Get
                Return fBook
            End Get
        End Property

        Public ReadOnly Property ActiveWorksheet As Worksheet
            Get
                If fBook Is Nothing Then Return Nothing
                Return fBook.Worksheets.ActiveWorksheet
            End Get
        End Property

        ''' <summary>
        ''' The format argument is ignored and the stream always goes to WorkbookLoader.Load,
        ''' whereas DevExpress parses the stream in the given format.
        ''' </summary>
        Public Sub LoadDocument(stream As Stream, format As DevExpress.Spreadsheet.DocumentFormat)
            fBook = WorkbookLoader.Load(stream)
            ShowActiveSheet()
        End Sub

        Private Sub fBook_Changed(isStructure As Boolean) Handles fBook.Changed
            If isStructure OrElse fBook.Worksheets.ActiveWorksheet IsNot fShown Then
                ShowActiveSheet()
            Else
                ' Fills may have landed on cells past the shown area.
                Dim b = fShown.UsedBounds()
                If b IsNot Nothing AndAlso (b(2) + 1 > fGrid.RowCount OrElse b(3) + 1 > fGrid.ColumnCount) Then ShowActiveSheet() Else fGrid.Invalidate()
            End If
        End Sub

        ''' <summary>Lays the grid out as A.., 1.. over the active sheet's used cells.</summary>
        Private Sub ShowActiveSheet()
            fShown = ActiveWorksheet
            fGrid.SuspendLayout()
            fGrid.RowCount = 0
            fGrid.Columns.Clear()
            If fShown IsNot Nothing Then
                Dim b = fShown.UsedBounds()
                Dim rows = If(b Is Nothing, 0, b(2) + 1), cols = If(b Is Nothing, 0, b(3) + 1)
                For c = 0 To cols - 1
                    Dim col As New DataGridViewTextBoxColumn() With {
                        .HeaderText = DevExpress.Spreadsheet.Worksheet.ColumnHeading(c),
                        .SortMode = DataGridViewColumnSortMode.NotSortable,
                        .Width = 100}
                    fGrid.Columns.Add(col)
                Next
                If cols > 0 Then fGrid.RowCount = rows
            End If
            fGrid.ResumeLayout()
            fGrid.Invalidate()
        End Sub

        Private Sub Grid_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs)
            If fShown Is Nothing Then Return
            Try
                e.Value = fShown.XCell(e.RowIndex, e.ColumnIndex).GetFormattedString()
            Catch
                e.Value = fShown(e.RowIndex, e.ColumnIndex).Value.ToString()
            End Try
        End Sub

        Private Sub Grid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If fShown Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim c = fShown(e.RowIndex, e.ColumnIndex)
            Dim back = c.FillColor
            If Not back.IsEmpty AndAlso back.A > 0 Then e.CellStyle.BackColor = back
            Dim fore = c.Font.Color
            If Not fore.IsEmpty AndAlso fore.A > 0 Then e.CellStyle.ForeColor = fore
        End Sub

        Private Sub Grid_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
            Dim text = (e.RowIndex + 1).ToString()
            TextRenderer.DrawText(e.Graphics, text, fGrid.Font,
                                  New Rectangle(e.RowBounds.Left, e.RowBounds.Top, fGrid.RowHeadersWidth - 4, e.RowBounds.Height),
                                  SystemColors.ControlText, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

End Namespace
