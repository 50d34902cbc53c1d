Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI

''' <summary>
''' The label layout designer. Settings_Labels passes the layout's code and name and Report_Query,
''' which returns the layout's fields (up to 20 rows of the data table). The form shows those rows,
''' opens the report designer over them with the layout stored in [DEM_DB].m0_labels.label_layout
''' (XML), saves the layout back when asked, and previews it.
''' </summary>
Public Class Settings_Report_Designer

    Public Report_Query As String = ""
    Public Label_Report_ID As Integer
    Public Label_Report_Name As String = ""

    Private ReadOnly TMP_DataSet As New DataSet

    Private Sub Settings_Report_Designer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Text = "Σχεδίαση Μακέτας [" & Label_Report_Name & "]"

            If TMP_DataSet.Tables.Contains("Report_Data") Then TMP_DataSet.Tables.Remove("Report_Data")
            TMP_DataSet.Tables.Add(RETURN_TABLE(Report_Query, "Report_Data"))
            GV_Data.PopulateColumns(TMP_DataSet.Tables("Report_Data"))
            Grid_Data.DataSource = TMP_DataSet.Tables("Report_Data")
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_Report_Designer_Load)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' A report over the layout's rows, with the stored layout when there is one.
    Private Function Fr_New_Report() As XtraReport
        Dim Rep As New XtraReport
        Dim Layout As DataTable = RETURN_TABLE_PARAMS("SELECT label_layout FROM [DEM_DB].m0_labels WHERE nr01 = @p0", "Layout", Label_Report_ID)
        If Layout.Rows.Count = 1 AndAlso Not IsDBNull(Layout.Rows(0)("label_layout")) Then
            Using Layout_Stream As New MemoryStream(CType(Layout.Rows(0)("label_layout"), Byte()))
                Rep.LoadLayout(Layout_Stream)
            End Using
        End If
        ' Set after LoadLayout, so the fields are always those of the current Report_Query.
        Rep.DataSource = TMP_DataSet.Tables("Report_Data")
        Rep.DisplayName = "Μακέτα [" & Label_Report_Name & "]"
        Return Rep
    End Function

    Private Sub BTN_Design_Click(sender As Object, e As EventArgs) Handles BTN_Design.Click
        Try
            Dim Rep As XtraReport = Fr_New_Report()
            Dim Rep_Tool As New ReportDesignTool(Rep)
            Rep_Tool.ShowDesignerDialog(GetActiveLookAndFeel)

            If XtraMessageBox.Show(Me, "Να αποθηκευτούν οι αλλαγές ?", "Μήνυμα Επιβεβαίωσης", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Using Report_Stream As New MemoryStream
                    Rep.SaveLayoutToXml(Report_Stream)
                    DATABASE_UPDATE_PARAMS("UPDATE [DEM_DB].m0_labels SET label_layout = @p0 WHERE nr01 = @p1", Report_Stream.ToArray, Label_Report_ID)
                End Using
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Design_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTN_Preview_Click(sender As Object, e As EventArgs) Handles BTN_Preview.Click
        Try
            Dim Print_Tool As New ReportPrintTool(Fr_New_Report(), False)
            Print_Tool.ShowPreviewDialog(GetActiveLookAndFeel())
        Catch ex As Exception
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (BTN_Preview_Click)." & vbNewLine & "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Settings_Report_Designer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Αποδέσμευση Μνήμης: the next opening starts from a new instance with the caller's values.
        Me.Dispose()
    End Sub

End Class
