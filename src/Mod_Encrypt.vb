''' <summary>
''' Encrypts and decrypts text with two chained substitution rotors over a fixed alphabet of 95
''' symbols: letters, digits, the space and punctuation. Each public call first rebuilds the shared
''' module-level lists through Fr_Reload_Rotors, so no rotor state carries over from an earlier
''' call. The text then passes through rotor A, and rotor A's result passes through rotor B, with
''' each rotor turned further after every character. Fr_Decrypt_me runs the same step sequence in
''' reverse order, B then A, with reverse lookups, so it recovers the text only when given the same
''' Rotor_Position. Both functions return their input unchanged when any step throws.
''' </summary>
Module Mod_Encrypt

    ''' <summary>
    ''' Μεταβλητές για την αποθήκευση των Rotor
    ''' </summary>
    Private ReadOnly RotA_IN As New List(Of String)
    ''' <summary>
    ''' The _IN lists keep the fixed alphabet order and only supply indexes. The _OUT lists hold the
    ''' same symbols rotated, so index k of an _OUT list is the symbol that index k of the matching
    ''' _IN list turns into.
    ''' </summary>
    Private ReadOnly RotA_OUT As New List(Of String)

    ''' <summary>
    ''' Rotor B's pair is built the same way but starts two steps further on, and it only ever sees
    ''' rotor A's output.
    ''' </summary>
    Private ReadOnly RotB_IN As New List(Of String)
    Private ReadOnly RotB_OUT As New List(Of String)

    ''' <summary>
    ''' Φόρτωση Rotors
    ''' </summary>
    Private Sub Fr_Reload_Rotors(Rotor_Move_Position As Long)
        'Αρχικοποίηση Rotors
        RotA_IN.Clear()
        ' Clearing all four lists before refilling gives every call the same starting order;
        ' without it, each reload would append a second copy of the alphabet.
        RotB_IN.Clear()
        RotA_OUT.Clear()
        RotB_OUT.Clear()

        'Φόρτωση Rotors στοιχείων
        RotA_IN.Add("A")
        ' RotA_IN, like the other three lists, receives 95 symbols in one order: 26 capitals, 26
        ' small letters, 10 digits, the space and 32 punctuation marks. A tab, a line break or any
        ' letter outside A to Z has no index here.
        RotA_IN.Add("B")
        RotA_IN.Add("C")
        RotA_IN.Add("D")
        RotA_IN.Add("E")
        RotA_IN.Add("F")
        RotA_IN.Add("G")
        RotA_IN.Add("H")
        RotA_IN.Add("I")
        RotA_IN.Add("J")
        RotA_IN.Add("K")
        RotA_IN.Add("L")
        RotA_IN.Add("M")
        RotA_IN.Add("N")
        RotA_IN.Add("O")
        RotA_IN.Add("P")
        RotA_IN.Add("Q")
        RotA_IN.Add("R")
        RotA_IN.Add("S")
        RotA_IN.Add("T")
        RotA_IN.Add("U")
        RotA_IN.Add("V")
        RotA_IN.Add("W")
        RotA_IN.Add("X")
        RotA_IN.Add("Y")
        RotA_IN.Add("Z")
        RotA_IN.Add("a")
        RotA_IN.Add("b")
        RotA_IN.Add("c")
        RotA_IN.Add("d")
        RotA_IN.Add("e")
        RotA_IN.Add("f")
        RotA_IN.Add("g")
        RotA_IN.Add("h")
        RotA_IN.Add("i")
        RotA_IN.Add("j")
        RotA_IN.Add("k")
        RotA_IN.Add("l")
        RotA_IN.Add("m")
        RotA_IN.Add("n")
        RotA_IN.Add("o")
        RotA_IN.Add("p")
        RotA_IN.Add("q")
        RotA_IN.Add("r")
        RotA_IN.Add("s")
        RotA_IN.Add("t")
        RotA_IN.Add("u")
        RotA_IN.Add("v")
        RotA_IN.Add("w")
        RotA_IN.Add("x")
        RotA_IN.Add("y")
        RotA_IN.Add("z")
        RotA_IN.Add("0")
        RotA_IN.Add("1")
        RotA_IN.Add("2")
        RotA_IN.Add("3")
        RotA_IN.Add("4")
        RotA_IN.Add("5")
        RotA_IN.Add("6")
        RotA_IN.Add("7")
        RotA_IN.Add("8")
        RotA_IN.Add("9")
        RotA_IN.Add(" ")
        RotA_IN.Add("`")
        RotA_IN.Add("~")
        RotA_IN.Add("!")
        RotA_IN.Add("@")
        RotA_IN.Add("#")
        RotA_IN.Add("$")
        RotA_IN.Add("%")
        RotA_IN.Add("^")
        RotA_IN.Add("&")
        RotA_IN.Add("*")
        RotA_IN.Add("(")
        RotA_IN.Add(")")
        RotA_IN.Add("-")
        RotA_IN.Add("_")
        RotA_IN.Add("+")
        RotA_IN.Add("=")
        RotA_IN.Add(",")
        RotA_IN.Add(".")
        RotA_IN.Add("<")
        RotA_IN.Add(">")
        RotA_IN.Add("/")
        RotA_IN.Add("?")
        RotA_IN.Add(";")
        RotA_IN.Add(":")
        RotA_IN.Add("'")
        RotA_IN.Add("\")
        RotA_IN.Add("|")
        RotA_IN.Add("[")
        RotA_IN.Add("]")
        RotA_IN.Add("{")
        RotA_IN.Add("}")
        RotA_IN.Add("""")

        ' RotA_OUT starts as an exact copy of RotA_IN; only the rotation at the end of this method
        ' makes the two differ.
        RotA_OUT.Add("A")
        RotA_OUT.Add("B")
        RotA_OUT.Add("C")
        RotA_OUT.Add("D")
        RotA_OUT.Add("E")
        RotA_OUT.Add("F")
        RotA_OUT.Add("G")
        RotA_OUT.Add("H")
        RotA_OUT.Add("I")
        RotA_OUT.Add("J")
        RotA_OUT.Add("K")
        RotA_OUT.Add("L")
        RotA_OUT.Add("M")
        RotA_OUT.Add("N")
        RotA_OUT.Add("O")
        RotA_OUT.Add("P")
        RotA_OUT.Add("Q")
        RotA_OUT.Add("R")
        RotA_OUT.Add("S")
        RotA_OUT.Add("T")
        RotA_OUT.Add("U")
        RotA_OUT.Add("V")
        RotA_OUT.Add("W")
        RotA_OUT.Add("X")
        RotA_OUT.Add("Y")
        RotA_OUT.Add("Z")
        RotA_OUT.Add("a")
        RotA_OUT.Add("b")
        RotA_OUT.Add("c")
        RotA_OUT.Add("d")
        RotA_OUT.Add("e")
        RotA_OUT.Add("f")
        RotA_OUT.Add("g")
        RotA_OUT.Add("h")
        RotA_OUT.Add("i")
        RotA_OUT.Add("j")
        RotA_OUT.Add("k")
        RotA_OUT.Add("l")
        RotA_OUT.Add("m")
        RotA_OUT.Add("n")
        RotA_OUT.Add("o")
        RotA_OUT.Add("p")
        RotA_OUT.Add("q")
        RotA_OUT.Add("r")
        RotA_OUT.Add("s")
        RotA_OUT.Add("t")
        RotA_OUT.Add("u")
        RotA_OUT.Add("v")
        RotA_OUT.Add("w")
        RotA_OUT.Add("x")
        RotA_OUT.Add("y")
        RotA_OUT.Add("z")
        RotA_OUT.Add("0")
        RotA_OUT.Add("1")
        RotA_OUT.Add("2")
        RotA_OUT.Add("3")
        RotA_OUT.Add("4")
        RotA_OUT.Add("5")
        RotA_OUT.Add("6")
        RotA_OUT.Add("7")
        RotA_OUT.Add("8")
        RotA_OUT.Add("9")
        RotA_OUT.Add(" ")
        RotA_OUT.Add("`")
        RotA_OUT.Add("~")
        RotA_OUT.Add("!")
        RotA_OUT.Add("@")
        RotA_OUT.Add("#")
        RotA_OUT.Add("$")
        RotA_OUT.Add("%")
        RotA_OUT.Add("^")
        RotA_OUT.Add("&")
        RotA_OUT.Add("*")
        RotA_OUT.Add("(")
        RotA_OUT.Add(")")
        RotA_OUT.Add("-")
        RotA_OUT.Add("_")
        RotA_OUT.Add("+")
        RotA_OUT.Add("=")
        RotA_OUT.Add(",")
        RotA_OUT.Add(".")
        RotA_OUT.Add("<")
        RotA_OUT.Add(">")
        RotA_OUT.Add("/")
        RotA_OUT.Add("?")
        RotA_OUT.Add(";")
        RotA_OUT.Add(":")
        RotA_OUT.Add("'")
        RotA_OUT.Add("\")
        RotA_OUT.Add("|")
        RotA_OUT.Add("[")
        RotA_OUT.Add("]")
        RotA_OUT.Add("{")
        RotA_OUT.Add("}")
        RotA_OUT.Add("""")

        '------------------------------------

        RotB_IN.Add("A")
        ' Rotor B gets the identical alphabet. The rotors differ only in their starting shift and
        ' in the step sizes the callers use.
        RotB_IN.Add("B")
        RotB_IN.Add("C")
        RotB_IN.Add("D")
        RotB_IN.Add("E")
        RotB_IN.Add("F")
        RotB_IN.Add("G")
        RotB_IN.Add("H")
        RotB_IN.Add("I")
        RotB_IN.Add("J")
        RotB_IN.Add("K")
        RotB_IN.Add("L")
        RotB_IN.Add("M")
        RotB_IN.Add("N")
        RotB_IN.Add("O")
        RotB_IN.Add("P")
        RotB_IN.Add("Q")
        RotB_IN.Add("R")
        RotB_IN.Add("S")
        RotB_IN.Add("T")
        RotB_IN.Add("U")
        RotB_IN.Add("V")
        RotB_IN.Add("W")
        RotB_IN.Add("X")
        RotB_IN.Add("Y")
        RotB_IN.Add("Z")
        RotB_IN.Add("a")
        RotB_IN.Add("b")
        RotB_IN.Add("c")
        RotB_IN.Add("d")
        RotB_IN.Add("e")
        RotB_IN.Add("f")
        RotB_IN.Add("g")
        RotB_IN.Add("h")
        RotB_IN.Add("i")
        RotB_IN.Add("j")
        RotB_IN.Add("k")
        RotB_IN.Add("l")
        RotB_IN.Add("m")
        RotB_IN.Add("n")
        RotB_IN.Add("o")
        RotB_IN.Add("p")
        RotB_IN.Add("q")
        RotB_IN.Add("r")
        RotB_IN.Add("s")
        RotB_IN.Add("t")
        RotB_IN.Add("u")
        RotB_IN.Add("v")
        RotB_IN.Add("w")
        RotB_IN.Add("x")
        RotB_IN.Add("y")
        RotB_IN.Add("z")
        RotB_IN.Add("0")
        RotB_IN.Add("1")
        RotB_IN.Add("2")
        RotB_IN.Add("3")
        RotB_IN.Add("4")
        RotB_IN.Add("5")
        RotB_IN.Add("6")
        RotB_IN.Add("7")
        RotB_IN.Add("8")
        RotB_IN.Add("9")
        RotB_IN.Add(" ")
        RotB_IN.Add("`")
        RotB_IN.Add("~")
        RotB_IN.Add("!")
        RotB_IN.Add("@")
        RotB_IN.Add("#")
        RotB_IN.Add("$")
        RotB_IN.Add("%")
        RotB_IN.Add("^")
        RotB_IN.Add("&")
        RotB_IN.Add("*")
        RotB_IN.Add("(")
        RotB_IN.Add(")")
        RotB_IN.Add("-")
        RotB_IN.Add("_")
        RotB_IN.Add("+")
        RotB_IN.Add("=")
        RotB_IN.Add(",")
        RotB_IN.Add(".")
        RotB_IN.Add("<")
        RotB_IN.Add(">")
        RotB_IN.Add("/")
        RotB_IN.Add("?")
        RotB_IN.Add(";")
        RotB_IN.Add(":")
        RotB_IN.Add("'")
        RotB_IN.Add("\")
        RotB_IN.Add("|")
        RotB_IN.Add("[")
        RotB_IN.Add("]")
        RotB_IN.Add("{")
        RotB_IN.Add("}")
        RotB_IN.Add("""")

        RotB_OUT.Add("A")
        RotB_OUT.Add("B")
        RotB_OUT.Add("C")
        RotB_OUT.Add("D")
        RotB_OUT.Add("E")
        RotB_OUT.Add("F")
        RotB_OUT.Add("G")
        RotB_OUT.Add("H")
        RotB_OUT.Add("I")
        RotB_OUT.Add("J")
        RotB_OUT.Add("K")
        RotB_OUT.Add("L")
        RotB_OUT.Add("M")
        RotB_OUT.Add("N")
        RotB_OUT.Add("O")
        RotB_OUT.Add("P")
        RotB_OUT.Add("Q")
        RotB_OUT.Add("R")
        RotB_OUT.Add("S")
        RotB_OUT.Add("T")
        RotB_OUT.Add("U")
        RotB_OUT.Add("V")
        RotB_OUT.Add("W")
        RotB_OUT.Add("X")
        RotB_OUT.Add("Y")
        RotB_OUT.Add("Z")
        RotB_OUT.Add("a")
        RotB_OUT.Add("b")
        RotB_OUT.Add("c")
        RotB_OUT.Add("d")
        RotB_OUT.Add("e")
        RotB_OUT.Add("f")
        RotB_OUT.Add("g")
        RotB_OUT.Add("h")
        RotB_OUT.Add("i")
        RotB_OUT.Add("j")
        RotB_OUT.Add("k")
        RotB_OUT.Add("l")
        RotB_OUT.Add("m")
        RotB_OUT.Add("n")
        RotB_OUT.Add("o")
        RotB_OUT.Add("p")
        RotB_OUT.Add("q")
        RotB_OUT.Add("r")
        RotB_OUT.Add("s")
        RotB_OUT.Add("t")
        RotB_OUT.Add("u")
        RotB_OUT.Add("v")
        RotB_OUT.Add("w")
        RotB_OUT.Add("x")
        RotB_OUT.Add("y")
        RotB_OUT.Add("z")
        RotB_OUT.Add("0")
        RotB_OUT.Add("1")
        RotB_OUT.Add("2")
        RotB_OUT.Add("3")
        RotB_OUT.Add("4")
        RotB_OUT.Add("5")
        RotB_OUT.Add("6")
        RotB_OUT.Add("7")
        RotB_OUT.Add("8")
        RotB_OUT.Add("9")
        RotB_OUT.Add(" ")
        RotB_OUT.Add("`")
        RotB_OUT.Add("~")
        RotB_OUT.Add("!")
        RotB_OUT.Add("@")
        RotB_OUT.Add("#")
        RotB_OUT.Add("$")
        RotB_OUT.Add("%")
        RotB_OUT.Add("^")
        RotB_OUT.Add("&")
        RotB_OUT.Add("*")
        RotB_OUT.Add("(")
        RotB_OUT.Add(")")
        RotB_OUT.Add("-")
        RotB_OUT.Add("_")
        RotB_OUT.Add("+")
        RotB_OUT.Add("=")
        RotB_OUT.Add(",")
        RotB_OUT.Add(".")
        RotB_OUT.Add("<")
        RotB_OUT.Add(">")
        RotB_OUT.Add("/")
        RotB_OUT.Add("?")
        RotB_OUT.Add(";")
        RotB_OUT.Add(":")
        RotB_OUT.Add("'")
        RotB_OUT.Add("\")
        RotB_OUT.Add("|")
        RotB_OUT.Add("[")
        RotB_OUT.Add("]")
        RotB_OUT.Add("{")
        RotB_OUT.Add("}")
        RotB_OUT.Add("""")

        'Μετακίνηση Rotor_Move_Position θέσεις για το Rotor A
        For i As Long = 0 To Rotor_Move_Position
            ' Each pass moves the first symbol to the end, a left rotation by one. The loop runs
            ' from 0 to Rotor_Move_Position inclusive, so rotor A turns Rotor_Move_Position + 1
            ' steps. For example, 0 gives one step, which maps "A" to "B", while any negative
            ' value gives no step at all.
            RotA_OUT.Add(RotA_OUT(0))
            ' Remove deletes the first occurrence of the value, which after the Add is the copy at
            ' index 0. This relies on every symbol appearing exactly once in the list.
            RotA_OUT.Remove(RotA_OUT(0))
        Next

        'Μετακίνηση Rotor_Move_Position+2 θέσεις για το Rotor B
        For i As Long = 0 To Rotor_Move_Position + 2
            ' Rotor B turns Rotor_Move_Position + 3 steps, so a position of 0 maps "A" to "D".
            ' Because the list holds 95 symbols, only the step count modulo 95 changes the
            ' mapping.
            RotB_OUT.Add(RotB_OUT(0))
            RotB_OUT.Remove(RotB_OUT(0))
        Next

    End Sub

    ''' <summary>
    ''' Κρυπτογράφηση Text
    ''' </summary>
    ''' <param name="Input">Κείμενο προς κρυπτογράφηση</param>
    ''' <returns>String</returns>
    Public Function Fr_Encrypt_Me(Input As String, Rotor_Position As Long) As String
        ' Any exception ends in the Catch, which returns the input unchanged. That includes a
        ' character outside the 95 symbols, whose IndexOf of -1 makes the list index throw, and a
        ' Nothing input.
        Try

            'Δεν μπορεί να είναι η θέση στο rotor μεγαλύτερη από 5 ψηφία
            If Rotor_Position > 100000 Then
                ' Positions above 100000 are replaced by 10, while values at or below that,
                ' negatives included, pass through unchanged. Decryption applies the same rule, so
                ' both sides load the same shift.
                Rotor_Position = 10
            End If

            'Επαναφόρτωση των Rotors

            Fr_Reload_Rotors(Rotor_Position)

            ' RotA_Str collects rotor A's output, and that string is the only input rotor B
            ' receives.
            Dim RotA_Str As String = ""
            Dim RotB_Str As String = ""

            'Αρχικοποίηση Str_Length
            Dim Str_Length As Integer = Input.Length

            'Για κάθε χαρακτήρα στο Input
            For Each C As Char In Input

                'Προσέθεσε τον χαρακτήρα κατά την κρυπτογράφηση από το RotorA
                RotA_Str &= RotA_OUT(RotA_IN.IndexOf(C))

                'Μετακίνηση Str_Length θέσεις του Rotor A
                For i As Integer = 0 To Str_Length - 1
                    ' After each character rotor A turns by Str_Length steps, and Str_Length grows
                    ' by one per character. For an input of length L, the character at index n
                    ' therefore sees a total shift of P+1+L+(L+1)+...+(L+n-1). Worked with P=0 and
                    ' "AB": shift 1 turns "A" into "B", a turn of 2 makes the shift 3, and "B" at
                    ' index 1 becomes index 4, "E".
                    RotA_OUT.Add(RotA_OUT(0))
                    RotA_OUT.Remove(RotA_OUT(0))
                Next
                'Μεγάλωσε τη μετακίνηση
                Str_Length += 1

            Next

            'Αρχικοποίηση Str_Length_B
            Dim Str_Length_B As Integer = Str_Length

            'Για κάθε χαρακτήρα στο RotA_Str
            For Each C As Char In RotA_Str

                'Προσέθεσε τον χαρακτήρα κατά την κρυπτογράφηση από το RotorB
                RotB_Str &= RotB_OUT(RotB_IN.IndexOf(C))

                'Μετακίνηση Str_Length_B θέσεις του Rotor B
                For i As Integer = 0 To Str_Length_B - 1
                    ' Str_Length_B starts where Str_Length ended, which is 2L after L increments,
                    ' and Fr_Decrypt_me rebuilds that value as Input.Length * 2. Changing either
                    ' increment or this starting value therefore breaks decryption. Continuing
                    ' with "BE" and L=2: shift 3 turns "B" into "E", a turn of 4 makes the shift
                    ' 7, and "E" at index 4 becomes index 11, "L", giving "EL".
                    RotB_OUT.Add(RotB_OUT(0))
                    RotB_OUT.Remove(RotB_OUT(0))
                Next

                'Μεγάλωσε τη μετακίνηση
                Str_Length_B = Str_Length_B + 2
            Next

            ' The output has exactly one symbol per input character and uses only symbols from the
            ' 95-symbol set; an empty input returns an empty string.
            Return RotB_Str

        Catch ex As Exception
            ' On failure the caller gets the original text back with no exception raised.
            Return Input
        End Try
    End Function

    ''' <summary>
    ''' Αποκρυπτογράφηση Text
    ''' </summary>
    ''' <param name="Input">Κείμενο προς αποκρυπτογράφηση</param>
    ''' <returns>String</returns>
    Public Function Fr_Decrypt_me(Input As String, Rotor_Position As Long) As String

        ' Decryption undoes the rotors in reverse order, B first then A, with the same starting
        ' shifts and step sequence. For each symbol it finds the index in the _OUT list and takes
        ' the _IN symbol at that index.
        Try

            'Δεν μπορεί να είναι η θέση στο rotor μεγαλύτερη από 5 ψηφία
            If Rotor_Position > 100000 Then
                ' This rule must match the one in Fr_Encrypt_Me, so that both sides reload the
                ' rotors at the same shift.
                Rotor_Position = 10
            End If

            'Επαναφόρτωση των Rotors
            Fr_Reload_Rotors(Rotor_Position)

            ' RotB_Str holds rotor B's inverse output, which then feeds rotor A's inverse.
            Dim RotA_Str As String = ""
            Dim RotB_Str As String = ""

            'Αρχικοποίηση Str_Length_B
            Dim Str_Length_B As Integer = Input.Length * 2

            'Για κάθε χαρακτήρα στο Ιnput
            For Each C As Char In Input

                'Προσέθεσε το χαρακτήρα κατά την αποκρυπτογράφηση από το Rotor B
                RotB_Str &= RotB_IN(RotB_OUT.IndexOf(C))

                'Μετακίνηση Str_Length_B θέσεις για το Rotor B
                For i As Integer = 0 To Str_Length_B - 1
                    ' Str_Length_B starts at Input.Length * 2 and grows by two, repeating the
                    ' rotor B steps of encryption because the ciphertext is as long as the
                    ' plaintext. With "EL": at shift 3, "E" is found at index 1, giving "B"; a
                    ' turn of 4 makes the shift 7, and "L" found at 4 gives "E".
                    RotB_OUT.Add(RotB_OUT(0))
                    RotB_OUT.Remove(RotB_OUT(0))
                Next

                Str_Length_B = Str_Length_B + 2
            Next

            'Αρχικοποίηση Str_Length
            Dim Str_Length As Integer = Input.Length

            'Για κάθε χαρακτήρα στο RotB_Str
            For Each C As Char In RotB_Str

                'Προσέθεσε το χαρακτήρα κατά την αποκρυπτογράφηση από το Rotor A
                RotA_Str &= RotA_IN(RotA_OUT.IndexOf(C))

                'Μετακίνηση Str_Length θέσεις για το Rotor A
                For i As Integer = 0 To Str_Length - 1
                    ' Rotor A's steps start at Input.Length and grow by one, as in encryption.
                    ' "BE" yields "A", then after a turn of 2 yields "B", recovering "AB".
                    RotA_OUT.Add(RotA_OUT(0))
                    RotA_OUT.Remove(RotA_OUT(0))
                Next
                'Αύξηση Str_Length
                Str_Length = Str_Length + 1

            Next

            ' The result equals the original text only when Rotor_Position and the alphabet match
            ' the encrypting call.
            Return RotA_Str

        Catch ex As Exception
            ' As in encryption, any failure returns the input unchanged.
            Return Input
        End Try

    End Function

End Module
