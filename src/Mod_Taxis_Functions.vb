' Looks up registration details for the number passed as Request_AFM by posting a SOAP XML
' template to a configured web service and parsing the reply. Taxis_Settings_Load reads the
' service address, the XML template, the own VAT and the credentials from
' DEM_DB.m0_settings_taxis. Taxis_Execute fills the template's placeholders and posts it while
' MainForm's wait form is shown. It then maps known reply elements into a fixed 17-slot list and
' adds a readable summary. Taxis_Request performs the same post with the settings the caller
' supplies and returns the raw reply unparsed.
Imports System.IO
Imports System.Net
Imports System.Xml
Imports DevExpress.XtraEditors
Imports SelteVel_ERP_Manager.Mod_Functions
Imports SelteVel_ERP_Manager.Mod_SQL_Functions

Module Mod_Taxis_Functions
    Public Function Taxis_Settings_Load() As List(Of String)
        ' Takes the first row whose Type is 'Request'. If there is no such row, Rows(0) throws,
        ' and nothing here catches it.
        Dim Pinakas As DataRow = RETURN_TABLE("SELECT Taxis_Address, XML_Data, VAT, Username, Password " &
                                               "FROM [DEM_DB].m0_settings_taxis WHERE Type = 'Request'", "").Rows(0)

        ' The order is fixed because Taxis_Execute reads by index: 0 address, 1 XML template, 2
        ' VAT, 3 username, 4 password. The sixth entry is always empty.
        Return New List(Of String) From {Pinakas("Taxis_Address").ToString,
                                         Pinakas("XML_Data").ToString,
                                         Pinakas("VAT").ToString,
                                         Pinakas("Username").ToString,
                                         Pinakas("Password").ToString,
                                         ""
                                        }
    End Function
    ''' <summary>
    ''' Returns 17 strings. Slot 0 holds an error heading or the reply's error_descr and stays empty
    ''' otherwise. Slot 1 holds the summary or the error message, and slots 2 to 13 hold single
    ''' reply fields. Slots 14 and 15 hold the activity of kind 1, and slot 16 lists every other
    ''' activity, one per line.
    ''' </summary>
    Public Function Taxis_Execute(Request_AFM As String,
                                    Optional From_User_Check As Boolean = False,
                                    Optional Taxis_Address As String = "",
                                    Optional XML_Data As String = "",
                                    Optional My_VAT As String = "",
                                    Optional Username As String = "",
                                    Optional Password As String = "") As List(Of String)
        '=== Splash Screen Start =================================================================================================================================================================
        If Not MainForm.SplashScreenManager1.IsSplashFormVisible Then MainForm.SplashScreenManager1.ShowWaitForm()

        ' The wait form is shown only if it is not already visible, and every return path below
        ' closes it if it is visible. DoEvents lets it paint before the blocking web call.
        MainForm.SplashScreenManager1.SetWaitFormDescription("Άντληση στοιχείων σε εξέλιξη...")
        System.Windows.Forms.Application.DoEvents()
        '=========================================================================================================================================================================================

        Dim result As New List(Of String) From {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""}
        Dim Taxis_Settings As List(Of String) = Taxis_Settings_Load()

        ' Unless From_User_Check is True, the stored address, own VAT, username and password
        ' replace whatever the caller passed in.
        If From_User_Check = False Then
            Taxis_Address = Taxis_Settings(0).ToString
            My_VAT = Taxis_Settings(2).ToString
            Username = Taxis_Settings(3).ToString
            Password = Taxis_Settings(4).ToString
        End If

        ' The XML template always comes from the settings, whatever XML_Data the caller supplied.
        XML_Data = Taxis_Settings(1).ToString

        Dim ResponseData As String

        Try
            ' The placeholder values are inserted into the XML as escaped text.
            XML_Data = XML_Data.Replace("[%%MY_USERNAME%%]", System.Security.SecurityElement.Escape(Username))
            ' Escape turns characters such as < and & into entities, so a password a<b is inserted
            ' as a&lt;b and cannot break the XML structure.
            XML_Data = XML_Data.Replace("[%%MY_PASSWORD%%]", System.Security.SecurityElement.Escape(Password))
            XML_Data = XML_Data.Replace("[%%MY_AFM%%]", System.Security.SecurityElement.Escape(My_VAT))
            XML_Data = XML_Data.Replace("[%%REQUESTED_AFM%%]", System.Security.SecurityElement.Escape(Request_AFM))

            Dim PostData As Byte() = System.Text.Encoding.UTF8.GetBytes(XML_Data)

            Dim request As WebRequest = WebRequest.Create(Taxis_Address)

            ' The SOAPAction header is the service address with ?xsd=1 appended. ContentLength
            ' must equal the UTF-8 byte count that is written below.
            request.Headers.Add("SOAPAction", Taxis_Address & "?xsd=1")
            request.ContentType = "application/soap+xml; charset=utf-8"
            request.ContentLength = PostData.Length()
            request.Method = "POST"

            Dim requestStream As Stream = request.GetRequestStream()
            requestStream.Write(PostData, 0, PostData.Length())

            ' Closing the request stream completes the body before GetResponse sends the request
            ' and waits for the reply.
            requestStream.Close()

            Using response As WebResponse = request.GetResponse()
                requestStream = response.GetResponseStream

                Dim reader As StreamReader = New StreamReader(requestStream)
                ResponseData = reader.ReadToEnd

                requestStream.Close()
                reader.Close()
                response.Close()
            End Using
        Catch ex As Exception
            If MainForm.SplashScreenManager1.IsSplashFormVisible Then MainForm.SplashScreenManager1.CloseWaitForm()
            ' Any failure from building the request to reading the reply returns the
            ' connection-error heading, with the exception message in slot 1.
            result(0) = "Σφάλμα Σύνδεσης"
            result(1) = ex.Message.ToString
            Return result
        End Try

        ' An empty reply body is also treated as a connection error, so the parser never receives
        ' empty input.
        If ResponseData = "" Then
            If MainForm.SplashScreenManager1.IsSplashFormVisible Then MainForm.SplashScreenManager1.CloseWaitForm()
            result(0) = "Σφάλμα Σύνδεσης"
            result(1) = "Άγνωστο Σφάλμα, Η εντολή αναζήτησης δεδομένων δεν εκτελέστηκε."
            Return result
        End If

        Try
            Dim ElementName, Firm_Kad, Firm_Kad_Descr, Firm_Kad_Type As String
            ElementName = ""
            Firm_Kad = ""
            Firm_Kad_Descr = ""
            Firm_Kad_Type = ""
            Using reader As XmlReader = XmlReader.Create(New StringReader(ResponseData))

                ' The inner loop reads until the document ends, so the outer loop only makes the
                ' first Read and then stops. The node reached by that first Read is not examined.
                While reader.Read
                    While reader.Read
                        If reader.NodeType = XmlNodeType.Element Then
                            ElementName = reader.Name
                            ' Self-closing elements have no text node, so they are skipped instead
                            ' of letting Read step into whatever follows them.
                            If reader.IsEmptyElement Then Continue While
                            Select Case ElementName
                                Case "error_descr"
                                    ' Read moves from the start tag to its first child node, whose
                                    ' trimmed Value is stored. If that child is an element rather
                                    ' than text, its Value is empty.
                                    If reader.Read Then
                                        result(0) = reader.Value.Trim
                                    End If
                                Case "afm"
                                    If reader.Read Then
                                        result(2) = reader.Value.Trim
                                    End If
                                Case "doy"
                                    If reader.Read Then
                                        result(3) = reader.Value.Trim
                                    End If
                                Case "doy_descr"
                                    If reader.Read Then
                                        result(4) = reader.Value.Trim
                                    End If
                                Case "deactivation_flag"
                                    If reader.Read Then
                                        result(5) = reader.Value.Trim
                                    End If
                                Case "deactivation_flag_descr"
                                    If reader.Read Then
                                        result(6) = reader.Value.Trim
                                    End If
                                Case "firm_flag_descr"
                                    If reader.Read Then
                                        result(7) = reader.Value.Trim
                                    End If
                                Case "onomasia"
                                    If reader.Read Then
                                        result(8) = reader.Value.Trim
                                    End If
                                Case "postal_address"
                                    If reader.Read Then
                                        result(9) = reader.Value.Trim
                                    End If
                                Case "postal_address_no"
                                    If reader.Read Then
                                        result(10) = reader.Value.Trim
                                    End If
                                Case "postal_zip_code"
                                    If reader.Read Then
                                        result(11) = reader.Value.Trim
                                    End If
                                Case "postal_area_description"
                                    If reader.Read Then
                                        result(12) = reader.Value.Trim
                                    End If
                                Case "regist_date"
                                    If reader.Read Then
                                        ' The date is parsed with the current culture and
                                        ' rewritten as dd/MM/yyyy. A value that cannot be parsed
                                        ' throws and ends in the data-error path.
                                        result(13) = Convert.ToDateTime(reader.Value.Trim).ToString("dd/MM/yyyy")
                                    End If
                                Case "firm_act_code"
                                    If reader.Read Then
                                        ' The activity fields arrive as separate elements and are
                                        ' held until code, description and kind are all non-empty.
                                        Firm_Kad = reader.Value.Trim
                                    End If
                                Case "firm_act_descr"
                                    If reader.Read Then
                                        Firm_Kad_Descr = reader.Value.Trim
                                    End If
                                Case "firm_act_kind"
                                    If reader.Read Then
                                        Firm_Kad_Type = reader.Value.Trim
                                    End If
                            End Select
                            ' The check runs after every element. Kind 1 fills slots 14 and 15,
                            ' and any other kind appends a line, so code 4711 with description X
                            ' and kind 2 adds "4711 -- X" to slot 16. The three are then cleared
                            ' for the next activity.
                            If Firm_Kad <> "" And Firm_Kad_Descr <> "" And Firm_Kad_Type <> "" Then
                                If Firm_Kad_Type = "1" Then
                                    result(14) = Firm_Kad
                                    result(15) = Firm_Kad_Descr
                                Else
                                    result(16) &= Firm_Kad & " -- " & Firm_Kad_Descr & vbNewLine
                                End If
                                Firm_Kad = ""
                                Firm_Kad_Descr = ""
                                Firm_Kad_Type = ""
                            End If
                        End If
                    End While
                End While
            End Using
            ' The summary is built from the parsed slots even when error_descr was returned, so
            ' fields absent from the reply appear blank.
            result(1) = "Α.Φ.Μ: " & result(2).ToString & vbNewLine
            result(1) &= "Δ.Ο.Υ: " & result(3).ToString & " / " & result(4).ToString & vbNewLine
            result(1) &= "Στοιχεία: " & result(8).ToString & vbNewLine
            result(1) &= "Διεύθυνση (Οδός): " & result(9).ToString & vbNewLine
            result(1) &= "Διεύθυνση (Αριθμός): " & result(10).ToString & vbNewLine
            result(1) &= "Διεύθυνση (Τ.Κ): " & result(11).ToString & vbNewLine
            result(1) &= "Διεύθυνση (Πόλη): " & result(12).ToString & vbNewLine
            result(1) &= "Ημερομηνία Έναρξης: " & result(13).ToString & vbNewLine & vbNewLine
            result(1) &= "Κύριο Κ.Α.Δ: " & vbNewLine & result(14).ToString & " -- " & result(15).ToString & vbNewLine & vbNewLine
            result(1) &= "Λοιπά Κ.Α.Δ: " & vbNewLine & result(16).ToString
        Catch ex As Exception
            If MainForm.SplashScreenManager1.IsSplashFormVisible Then MainForm.SplashScreenManager1.CloseWaitForm()
            ' Parser and date errors return the data-error heading, and the slots filled before
            ' the error keep their values.
            result(0) = "Σφάλμα Δεδομένων"
            result(1) = ex.Message.ToString
            Return result
        End Try
        ' On success, slot 0 is empty unless the reply carried error_descr.
        If MainForm.SplashScreenManager1.IsSplashFormVisible Then MainForm.SplashScreenManager1.CloseWaitForm()
        Return result
    End Function
    ''' <summary>
    ''' Returns two strings: "OK" and the raw reply, or the connection-error heading and an empty
    ''' string after a message box has shown the exception. It uses the given address and template
    ''' rather than the stored settings, and shows no wait form.
    ''' </summary>
    Public Function Taxis_Request(Address As String, XML_Data As String, My_VAT As String, Username As String, Password As String, Request_AFM As String) As List(Of String)
        Dim result As New List(Of String) From {"Σφάλμα Σύνδεσης", ""}
        Try
            ' The placeholders are replaced with escaped values exactly as in Taxis_Execute.
            XML_Data = XML_Data.Replace("[%%MY_USERNAME%%]", System.Security.SecurityElement.Escape(Username))
            XML_Data = XML_Data.Replace("[%%MY_PASSWORD%%]", System.Security.SecurityElement.Escape(Password))
            XML_Data = XML_Data.Replace("[%%MY_AFM%%]", System.Security.SecurityElement.Escape(My_VAT))
            XML_Data = XML_Data.Replace("[%%REQUESTED_AFM%%]", System.Security.SecurityElement.Escape(Request_AFM))

            Dim PostData As Byte() = System.Text.Encoding.UTF8.GetBytes(XML_Data)

            Dim request As WebRequest = WebRequest.Create(Address)

            request.Headers.Add("SOAPAction", Address & "?xsd=1")
            request.ContentType = "application/soap+xml; charset=utf-8"

            request.ContentLength = PostData.Length()
            request.Method = "POST"

            Dim requestStream As Stream = request.GetRequestStream()
            requestStream.Write(PostData, 0, PostData.Length())

            requestStream.Close()

            Using response As WebResponse = request.GetResponse()
                requestStream = response.GetResponseStream

                Dim reader As StreamReader = New StreamReader(requestStream)
                Dim responseData As String = reader.ReadToEnd

                requestStream.Close()
                reader.Close()
                response.Close()
                ' The status is set to "OK" only after the whole reply has been read; any earlier
                ' exception leaves the initial error pair.
                result(0) = "OK"
                result(1) = responseData
            End Using
            Return result
        Catch ex As Exception
            XtraMessageBox.Show("Μη Αναμενόμενο Σφάλμα (Taxis_Request)." & vbNewLine &
                                "Σφάλμα: " & ex.Message & " " & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""),
                                "Μήνυμα Σφάλματος", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return result
        End Try

    End Function

End Module
