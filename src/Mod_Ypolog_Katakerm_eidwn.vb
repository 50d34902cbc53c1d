''' <summary>
''' Works out, for one item and one year, a cost per renewal and stores it in the yearly values
''' table. Calc_Them sums the item's purchase prices for that year. It counts that year's renewals
''' whose subscription's service points to the item, and divides the sum by the count. It then
''' deletes, updates or inserts the yearly row. Calc_Them_All_Years runs Calc_Them once per year in
''' a comma-separated list, and Sql_Text escapes every value before it is placed in the SQL text.
''' </summary>
Module Mod_Ypolog_Katakerm_eidwn

	''' <summary>
	''' Formats stored amounts with a dot decimal separator, whatever the machine's regional
	''' settings are.
	''' </summary>
	Private ReadOnly US_Culture As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("En-Us")

	Public Sub Calc_Them(ByVal ID_Eidous As String, ByVal Etos_Agoras As String)

		ID_Eidous = Sql_Text(ID_Eidous)
		Etos_Agoras = Sql_Text(Etos_Agoras)

		' Υπολογισμός συνολικής αγοραίας αξίας που έχει αγοραστεί για το έτος της αγοράς
		Dim Etos_Agoras_Total As Decimal = RETURN_SINGLE_VALUE("SELECT
                IFNULL(SUM(Timh_Agoras), 0)
            FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_agores
            WHERE nr01_eidous = '" & ID_Eidous & "'
              AND YEAR(Hm_Agoras) = '" & Etos_Agoras & "'")

		' Υπολογισμός συνολικού αριθμού ανανεώσεων του προϊόντος
		Dim Ananewseis_Total As Long = RETURN_SINGLE_VALUE_LONG("SELECT
                IFNULL(COUNT(ananewseis.nr01), 0)
            FROM [DEM_DB].m0_syndromes_ananewseis AS `ananewseis`
            LEFT JOIN [DEM_DB].m0_syndromes AS `syndromes` ON ananewseis.nr01_syndromhs = syndromes.nr01
            LEFT JOIN [DEM_DB].m0_syndromes_yphresies AS `yphresies` ON syndromes.nr01_Yphresias = yphresies.nr01
            WHERE yphresies.nr01_eidous_katakermatismou = '" & ID_Eidous & "'
              AND YEAR(ananewseis.hm_ananewshs) = '" & Etos_Agoras & "'")

		' Υπολογισμός kostousThemelioposhsAnanewshs

        If Ananewseis_Total = 0 Then Ananewseis_Total = 1

		' The count was raised from 0 to 1 above so this division cannot fail. With purchases of
		' 250 and 4 renewals the result is 62.5. With no renewals it is the full 250, and the
		' stored renewal count becomes 1.
		Dim kostosThemelioposhsAnaneosh As Decimal = Etos_Agoras_Total / Ananewseis_Total

		' Update / Delete
		If kostosThemelioposhsAnaneosh = 0 Then
			' A zero cost removes the year's row instead of keeping a zero value.
			DATABASE_DELETE("DELETE FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous WHERE nr01_eidous = '" & ID_Eidous & "' AND etos = '" & Etos_Agoras & "'")
		Else
			' A result above zero means a row for this item and year already exists and is
			' updated; otherwise a new row is inserted.
			Dim ID_times_etous = RETURN_SINGLE_VALUE_LONG("SELECT
                    IFNULL(nr01, 0)
                FROM [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous
                WHERE nr01_eidous = '" & ID_Eidous & "'
                  AND etos = '" & Etos_Agoras & "'")

			If ID_times_etous > 0 Then
				' F2 with the US format always writes two decimals with a dot, e.g. 62.5 becomes
				' "62.50".
				DATABASE_UPDATE("UPDATE [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous SET 
kostos_tem = '" & Convert.ToDouble(kostosThemelioposhsAnaneosh).ToString("F2", US_Culture.NumberFormat) & "', 
ananewseis = '" & Ananewseis_Total & "', 
" & GET_REM_For_ERP_Update() & "WHERE nr01 = '" & ID_times_etous & "'")
			Else
				DATABASE_UPDATE("INSERT INTO [DEM_DB].m0_syndromes_eidh_katakermatismou_times_etous (
                    nr01_eidous, etos, kostos_tem, ananewseis,
                    remdate, remtime, remuser, remfdate, remftime, remfuser) VALUES (
'" & ID_Eidous & "', 
'" & Etos_Agoras & "', 
'" & Convert.ToDouble(kostosThemelioposhsAnaneosh).ToString("F2", US_Culture.NumberFormat) & "', 
'" & Ananewseis_Total & "', 
" & GET_REM_For_ERP_Insert() & ")")
			End If
		End If
	End Sub

	Public Sub Calc_Them_All_Years(ByVal ID_Eidous As String, ByVal List_Years As String)
		' Each element between commas is processed in order; an input without commas yields a
		' single element.
		Dim Etes_Agoras = List_Years.Split(",")

		For Each Etos_Agoras As String In Etes_Agoras
			Calc_Them(ID_Eidous, Etos_Agoras.ToString())
		Next
	End Sub

	Private Function Sql_Text(ByVal Value As String) As String
		' Nothing is returned unchanged.
		If Value Is Nothing Then Return Value
		' Escapes quotes and other special characters so the value can sit inside the quoted
		' literals of the queries above.
		Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(Value)
	End Function

End Module
