' Defines two nested user controls that the inventory form hosts in its dialogs. MessageControl
' asks whether an export should cover only the parent list or the parent and its child lists, and
' exposes the choice through RDG_Value. Add_Eidos_Layout shows the first row of the table
' "Eidos_On_Pegasus" in the form's TMP_DataSet as read-only fields, and lets the user enter a
' counted quantity and an item cost, which the caller reads back through New_Posothta and
' New_Kostos. Both controls read shared state from the form's default instance through My.Forms:
' TMP_DataSet, Chk_Allow_Decimal and Fr_Calc_Kostos. That table must therefore hold at least one
' row before Add_Eidos_Layout is created.
Partial Class Apografh_Apothikhs_Start_Online
    Inherits DevExpress.XtraEditors.XtraForm

    Partial Public Class MessageControl
        Inherits DevExpress.XtraEditors.XtraUserControl

        Private ReadOnly Question_Label1 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label2 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label3 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Question_Label4 As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly RDG_Type As New DevExpress.XtraEditors.RadioGroup
        Public Sub New()
            Dim LC As New DevExpress.XtraLayout.LayoutControl With {.Dock = System.Windows.Forms.DockStyle.Fill}

            ' The wrapping labels grow vertically, so the longer question and note texts show in
            ' full inside the fixed-width control.
            Question_Label1 = New DevExpress.XtraEditors.LabelControl With {.Text = "Θέλετε να γίνει εξαγωγή μόνο της γονικής λίστας ή και όλων των θυγατρικών ?" & vbCrLf, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical}
            Question_Label2 = New DevExpress.XtraEditors.LabelControl With {.Text = ""}
            ' EditValue starts as "1", so RDG_Value returns "1" (parent list only) if the user
            ' confirms without changing the selection.
            RDG_Type = New DevExpress.XtraEditors.RadioGroup With {.EditValue = "1"}
            Question_Label3 = New DevExpress.XtraEditors.LabelControl With {.Text = ""}
            Question_Label4 = New DevExpress.XtraEditors.LabelControl With {.Text = "*  Εξαγωγή θυγατρικών θα γίνει σε όσες έχετε κάνει Expand." & vbCrLf & "*  Αν θέλετε να κάνετε εξαγωγή μόνο σε θυγατρική λίστα μπορείτε να την κάνετe Maximaze." & vbCrLf, .AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical, .ForeColor = Color.Blue}

            Dim Dic1 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική Λίστα", .Value = "1"}
            Dim Dic2 As New DevExpress.XtraEditors.Controls.RadioGroupItem With {.Description = "Γονική και Θυγατρικές Λίστες", .Value = "2"}

            RDG_Type.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {Dic1, Dic2})
            ' With one column, the two options stack vertically rather than side by side.
            RDG_Type.Properties.Columns = 1

            LC.AddItem(String.Empty, Question_Label1)
            LC.AddItem(String.Empty, Question_Label2)
            LC.AddItem(" ", RDG_Type)
            LC.AddItem(String.Empty, Question_Label3)
            LC.AddItem("  ", Question_Label4)

            Controls.Add(LC)
            ' Size scales with the main form's screen ratios. For example, an X_Ratio of 1.2 gives
            ' a width of CInt(500 * 1.2) = 600.
            Height = CInt(150 * MainForm.Y_Ratio)
            Width = CInt(500 * MainForm.X_Ratio)

        End Sub

        Public ReadOnly Property RDG_Value() As String
            Get
                ' This returns the Value string of the selected item, either "1" or "2", so
                ' callers compare against these strings rather than the descriptions.
                Return RDG_Type.EditValue.ToString
            End Get
        End Property

    End Class

    Public Class Add_Eidos_Layout
        Inherits DevExpress.XtraEditors.XtraUserControl

        ''' <summary>
        ''' Field initializers run before the constructor body, in declaration order. Each one reads
        ''' row 0 of "Eidos_On_Pegasus", so an empty table makes construction fail with an index
        ''' error.
        ''' </summary>
        Private ReadOnly TXT_Kwdikos As New DevExpress.XtraEditors.TextEdit With {.BackColor = Color.Beige, .Text = My.Forms.Apografh_Apothikhs_Start_Online.TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Κωδικός Είδους").ToString, .ReadOnly = True}
        Private ReadOnly TXT_Barcode As New DevExpress.XtraEditors.TextEdit With {.BackColor = Color.Beige, .Text = My.Forms.Apografh_Apothikhs_Start_Online.TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Barcode").ToString, .ReadOnly = True}
        Private ReadOnly TXT_Antistoixia As New DevExpress.XtraEditors.TextEdit With {.BackColor = Color.Beige, .Text = My.Forms.Apografh_Apothikhs_Start_Online.TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Αντιστοιχία (Κωδ. Εργοστασίου)").ToString, .ReadOnly = True}
        Private ReadOnly TXT_Perigrafh As New DevExpress.XtraEditors.TextEdit With {.BackColor = Color.LightYellow, .Text = My.Forms.Apografh_Apothikhs_Start_Online.TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Περιγραφή").ToString, .ReadOnly = True}
        Private ReadOnly TXT_Perigrafh_2 As New DevExpress.XtraEditors.TextEdit With {.BackColor = Color.LightYellow, .Text = My.Forms.Apografh_Apothikhs_Start_Online.TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Δεύτερη Περιγραφή").ToString, .ReadOnly = True}
        ''' <summary>
        ''' CDec needs a numeric value in the stock column. The value is rounded to 2 decimals, so
        ''' 3.456 shows as 3.46.
        ''' </summary>
        Private ReadOnly Spin_Posothta_Apothikhs As New DevExpress.XtraEditors.SpinEdit With {.BackColor = Color.LemonChiffon, .Value = Math.Round(CDec(My.Forms.Apografh_Apothikhs_Start_Online.TMP_DataSet.Tables("Eidos_On_Pegasus").Rows(0)("Ποσότητα (Αποθήκης)")), 2), .ReadOnly = True}
        Private ReadOnly Spin_Posothta_Fysikhs_Apografhs As New DevExpress.XtraEditors.SpinEdit With {.ReadOnly = False}
        ''' <summary>
        ''' This initializer relies on TXT_Kwdikos being declared earlier, so its Text already holds
        ''' the item code that is passed to Fr_Calc_Kostos for the starting cost.
        ''' </summary>
        Private ReadOnly Spin_Kostos_Eidous As New DevExpress.XtraEditors.SpinEdit With {.Value = My.Forms.Apografh_Apothikhs_Start_Online.Fr_Calc_Kostos(TXT_Kwdikos.Text), .ReadOnly = False}
        Private ReadOnly Label_Empty_1 As New System.Windows.Forms.Label
        Private ReadOnly Label_Empty_2 As New System.Windows.Forms.Label

        Public Sub New()

            Spin_Posothta_Apothikhs.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Spin_Posothta_Apothikhs.Properties.DisplayFormat.FormatString = "#,0.00"

            '----------------------------------------------------------------------------------------------------

            Spin_Posothta_Fysikhs_Apografhs.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' The checkbox state is read once, at construction. When checked, the count shows two
            ' decimals, so 12.5 displays as 12.50. When unchecked, it shows whole numbers with
            ' group separators.
            Spin_Posothta_Fysikhs_Apografhs.Properties.DisplayFormat.FormatString = If(My.Forms.Apografh_Apothikhs_Start_Online.Chk_Allow_Decimal.Checked = True, "####,0.00", "#,##0")
            ' The count may be negative, bounded to plus or minus 99999, while the cost below is
            ' bounded to 0 through 99999.
            Spin_Posothta_Fysikhs_Apografhs.Properties.MinValue = -99999
            Spin_Posothta_Fysikhs_Apografhs.Properties.MaxValue = 99999

            Spin_Kostos_Eidous.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Spin_Kostos_Eidous.Properties.DisplayFormat.FormatString = "####,0.00 €"
            Spin_Kostos_Eidous.Properties.MinValue = 0
            Spin_Kostos_Eidous.Properties.MaxValue = 99999

            ' The numeric mask limits what can be typed, using the same decimal rule as the
            ' display format so that editing and display agree.
            Spin_Posothta_Fysikhs_Apografhs.Properties.MaskSettings.Configure(Of DevExpress.Data.Mask.Internal.MaskSettings(Of DevExpress.XtraEditors.Mask.MaskType).Numeric)(Sub(settings)
                                                                                                                                                                                   settings.MaskExpression = If(My.Forms.Apografh_Apothikhs_Start_Online.Chk_Allow_Decimal.Checked = True, "####,0.00", "#,##0")
                                                                                                                                                                                   settings.ValueType = GetType(Double)
                                                                                                                                                                               End Sub)

            Spin_Kostos_Eidous.Properties.MaskSettings.Configure(Of DevExpress.Data.Mask.Internal.MaskSettings(Of DevExpress.XtraEditors.Mask.MaskType).Numeric)(Sub(settings)
                                                                                                                                                                 settings.MaskExpression = "####,0.00 €"
                                                                                                                                                                 settings.ValueType = GetType(Double)
                                                                                                                                                             End Sub)

            ' Layout items are added top to bottom in call order. The empty labels act as spacers
            ' between the code group, the description group and the quantity group.
            Dim LC As New DevExpress.XtraLayout.LayoutControl With {.Dock = System.Windows.Forms.DockStyle.Fill}

            LC.AddItem("Κωδικός: ", TXT_Kwdikos)
            LC.AddItem("Barcode: ", TXT_Barcode)
            LC.AddItem("Αντιστοιχία (Κωδ. Εργοστασίου): ", TXT_Antistoixia)
            LC.AddItem(String.Empty, Label_Empty_1)
            LC.AddItem("Περιγραφή: ", TXT_Perigrafh)
            LC.AddItem("Δεύτερη Περιγραφή: ", TXT_Perigrafh_2)
            LC.AddItem(String.Empty, Label_Empty_2)
            LC.AddItem("Ποσότητα Αποθήκης: ", Spin_Posothta_Apothikhs)
            LC.AddItem("Ποσότητα Φυσικής Απογραφής: ", Spin_Posothta_Fysikhs_Apografhs)
            LC.AddItem("Κόστος Είδους: ", Spin_Kostos_Eidous)
            ' Size is fixed in pixels here, unlike MessageControl, which scales with the screen
            ' ratios.
            LC.Select()

            Controls.Add(LC)
            Height = 335
            Width = 800

            ' VisibleChanged fires when the control is shown, so focus lands on the count field as
            ' soon as the dialog appears. It also fires when the control is hidden.
            AddHandler LC.VisibleChanged, AddressOf LC_Visible

        End Sub

        ''' <summary>
        ''' This returns whatever the spin holds when read, already clamped to its Min/Max range.
        ''' Callers read it after the dialog closes.
        ''' </summary>
        Public ReadOnly Property New_Posothta() As Decimal
            Get
                Return Spin_Posothta_Fysikhs_Apografhs.Value
            End Get
        End Property

        ''' <summary>
        ''' This returns the cost, starting from the value Fr_Calc_Kostos produced unless the user
        ''' edited it.
        ''' </summary>
        Public ReadOnly Property New_Kostos() As Decimal
            Get
                Return Spin_Kostos_Eidous.Value
            End Get
        End Property

        Private Sub LC_Visible(sender As System.Object, e As System.EventArgs)

            ' Selecting the count field lets the user type the physical quantity immediately,
            ' without clicking past the read-only fields.
            Spin_Posothta_Fysikhs_Apografhs.Select()

        End Sub

    End Class

End Class
