' PREPARES THE FORM WHEN IT OPENS. LOAD CALLS THE DEFAULTS STEP, THE ROW FILTER STEP AND THE MAIN
' VIEW STEP IN TURN, THEN CLICKS THE REFRESH BUTTON. THE DEFAULTS STEP STYLES THE GRID EDITORS,
' FILLS A TYPE COMBO WITH FIVE FIXED NAMES AND A SECOND COMBO WITH ROWS READ FROM T07, SETS THREE
' BENEFIT LABEL FIELDS AND FILLS EMPTY DATE EDITORS. AN ERROR IN ANY STEP STOPS THE REST OF LOAD.
Imports DevExpress.XtraEditors

Partial Public Class Misthodosia
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Misthodosia_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Fr_Load_Defaults()
            Fr_Load_Row_Filters()

            Fr_Arxikopoihsh_View_Main()

            ' RUNS LAST, SO THE BUTTON'S CLICK HANDLER FINDS THE COMBOS, LABELS AND DATES ALREADY
            ' SET.
            Me.BTN_Refresh.PerformClick()
        Catch ex As Exception
            ' A DEFAULTS ERROR REACHES HERE AFTER ITS OWN MESSAGE, SO THE USER SEES TWO BOXES. THE
            ' INNER EXCEPTION TEXT IS ADDED ONLY WHEN ONE EXISTS.
            XtraMessageBox.Show(Me, "Μη Αναμενόμενο Σφάλμα (Settings_Ergazomenoi_Load)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' ENDS LOAD WITHOUT CLOSING THE FORM.
            Return
        End Try
    End Sub
    ''' <summary>
    ''' FILLS THE FILTER COMBOS WITH EVERYTHING CHECKED, READS THE BENEFIT COLUMN NAMES AND DEFAULTS
    ''' THE DATE RANGE. ON ANY ERROR IT SHOWS A MESSAGE AND PASSES THE ERROR ON, SO THE LOAD STOPS.
    ''' </summary>
    Private Sub Fr_Load_Defaults()
        Try

            Me.RibbonControl1.ShowToolbarCustomizeItem = False

            Me.TextEdit_Christmas.ContextImageOptions.Image = My.Resources.Christmas_16x16
            Me.TextEdit_Pasxa.ContextImageOptions.Image = My.Resources.Egg_Pasxa_16x16
            Me.TextEdit_Adeia.ContextImageOptions.Image = My.Resources.Summer_16x16
            Me.Textedit_Bonus.ContextImageOptions.Image = My.Resources.suggestion_16x16

            ' THE EDITORS ARE ADDED TO THE GRID'S REPOSITORY SO ITS COLUMNS CAN USE THEM.
            Me.Grid_List.RepositoryItems.Add(Me.TextEdit_Christmas)
            Me.Grid_List.RepositoryItems.Add(Me.TextEdit_Pasxa)
            Me.Grid_List.RepositoryItems.Add(Me.TextEdit_Adeia)
            Me.Grid_List.RepositoryItems.Add(Me.Textedit_Bonus)

            'APPLY TICK TO CHECKED COLUMN
            Me.Grid_Image_Checkbox.ImageOptions.ImageChecked = My.Resources.apply_16x16
            'REMOVE TICK TO UNCHECKED COLUMN
            Me.Grid_Image_Checkbox.ImageOptions.ImageUnchecked = My.Resources.cancel_16x16
            ' A CHECKBOX IN THE GRAYED STATE SHOWS THIS THIRD IMAGE.
            Me.Grid_Image_Checkbox.ImageOptions.ImageGrayed = My.Resources.question_16x16
            'CHECKBOX SYMBOL STYLE AS A TICK
            Me.Grid_Image_Checkbox.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox2
            Me.Grid_List.RepositoryItems.Add(Me.Grid_Image_Checkbox)

            Me.REP_Combo_Typos.SelectAllItemCaption = "(Επιλογή Όλων)"
            Me.REP_Combo_Typos.Items.Add("Μισθοδοσία")
            Me.REP_Combo_Typos.Items.Add("Δώρο Χριστουγέννων")
            Me.REP_Combo_Typos.Items.Add("Δώρο Πάσχα")
            Me.REP_Combo_Typos.Items.Add("Επίδομα Αδείας")
            Me.REP_Combo_Typos.Items.Add("Bonus")
            For I As Integer = 0 To Me.REP_Combo_Typos.Items.Count - 1
                Me.REP_Combo_Typos.Items.Item(I).CheckState = CheckState.Checked
            Next
            ' SHOWS ALL FIVE TYPES AS CHOSEN FROM THE START.
            Me.Combo_Typos.EditValue = Me.REP_Combo_Typos.GetCheckedItems

            Dim SQL_String As String =
                    "SELECT
                    nr01                        AS `ΜΚ`,
                    p01                         AS `Κωδικός`,
                    CONCAT(p02, ' ', tit_line1) AS `Περιγραφή`
                FROM [PEG_DB].t07
                ORDER BY p01"
            ' A DATASET CANNOT HOLD TWO TABLES WITH THE SAME NAME, SO THE OLD COPY IS DROPPED
            ' BEFORE THE NEW ONE IS ADDED.
            If Me.TMP_DataSet.Tables.Contains("Lista_Katasthmatwn") Then
                Me.TMP_DataSet.Tables.Remove("Lista_Katasthmatwn")
            End If
            Me.TMP_DataSet.Tables.Add(RETURN_TABLE(SQL_String, "Lista_Katasthmatwn"))
            Me.REP_Combo_Katasthma.SelectAllItemCaption = "(Επιλογή Όλων)"
            Me.REP_Combo_Katasthma.DisplayMember = "Περιγραφή"
            Me.REP_Combo_Katasthma.ValueMember = "Κωδικός"
            Me.REP_Combo_Katasthma.DataSource = Me.TMP_DataSet.Tables("Lista_Katasthmatwn")
            ' BUILDS THE ITEMS FROM THE DATA SOURCE SO THE LOOP BELOW HAS ITEMS TO CHECK.
            Me.REP_Combo_Katasthma.GetItems()
            For I As Integer = 0 To Me.REP_Combo_Katasthma.Items.Count - 1
                Me.REP_Combo_Katasthma.Items.Item(I).CheckState = CheckState.Checked
            Next
            Me.Combo_Katasthma.EditValue = Me.REP_Combo_Katasthma.GetCheckedItems

            ' ELEMENTATORDEFAULT GIVES NOTHING WHEN NR01 = 1 HAS NO ROW, AND THEN THE THREE LABELS
            ' KEEP THEIR CURRENT VALUES.
            Dim TempDr As DataRow = RETURN_TABLE("SELECT * FROM [DEM_DB].m0_ergazomenoi_misthos_paroxes WHERE nr01 = 1", "Paroxes").AsEnumerable().ElementAtOrDefault(0)
            If TempDr IsNot Nothing Then
                ' A BLANK OR NULL COLUMN GIVES ONLY THE PLAIN LABEL. A VALUE SUCH AS X GIVES
                ' "ΠΑΡΟΧΉ 1", A LINE BREAK AND "(X)".
                Me.Paroxh1_Name = If(TempDr("paroxh1").ToString = "", "Παροχή 1", "Παροχή 1" + vbNewLine + "(" + TempDr("paroxh1").ToString + ")")
                Me.Paroxh2_Name = If(TempDr("paroxh2").ToString = "", "Παροχή 2", "Παροχή 2" + vbNewLine + "(" + TempDr("paroxh2").ToString + ")")
                Me.Paroxh3_Name = If(TempDr("paroxh3").ToString = "", "Παροχή 3", "Παροχή 3" + vbNewLine + "(" + TempDr("paroxh3").ToString + ")")
            End If
            ' ONLY EMPTY EDITORS ARE FILLED, SO DATES ALREADY SET ARE KEPT. IN ANY YEAR THE
            ' DEFAULT RANGE RUNS FROM 1 JANUARY TO 31 DECEMBER OF THAT YEAR.
            If Me.DT_Date_Apo.EditValue Is Nothing Then Me.DT_Date_Apo.EditValue = New Date(Date.Now.Year, 1, 1)
            If Me.DT_Date_Ews.EditValue Is Nothing Then Me.DT_Date_Ews.EditValue = New Date(Date.Now.Year, 12, 31)
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Fr_Load_Defaults)." + vbNewLine + "Σφάλμα: " + ex.Message + " " + If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ""), "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Throw
        End Try
    End Sub
End Class
