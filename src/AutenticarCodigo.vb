''' <summary>
''' Cleans and validates the text to be encoded in a barcode and returns the string to pass on for
''' encoding. The caller chooses the symbology with a numeric code. ValCod first trims the input and
''' removes every "Ì" from it. A single Select Case branch then keeps only digits, pads to an even
''' length, cuts the value to its data length, appends computed check digits or adds a prefix
''' character. Case 17 reads parenthesized Application Identifiers, checks each against the tblAi
''' table through an OleDb connection built from Variaveis.CaminhoAi, and returns an empty string
''' after a message box when a rule fails.
''' </summary>
Public Class AutenticarCodigo


    Public Function ValCod(ByVal TipoCodigo As Integer, ByVal Valor As String) As String
        'This function will check the content of the data for compliance
        'with the barcode selected.
        Dim I As Integer
        Dim CodigoAi As String
        Dim Cod As String
        Dim NotaCode As String
        Dim Temp As String

        ' Every "Ì" is removed before any branch runs, because case 17 inserts that same character
        ' after fields whose tblAi row has UsarFnc1 = 1. A value that already holds these markers
        ' from an earlier pass is therefore rebuilt without duplicates.
        Cod = Replace(Valor, "Ì", "")

        NotaCode = RTrim(LTrim(Cod))
        CodigoAi = ""

        ' Each handled case returns at once. A TipoCodigo outside 0 to 24 matches no case, so the
        ' function falls off its end and returns Nothing, which is the default for a String
        ' function in VB.
        Select Case TipoCodigo
            Case 0  'CODE-39
                ' Cases 0, 11 and 13 return the trimmed text in upper case. Cases 1, 12 and 14
                ' return it with its case kept. None of them filters characters.
                CodigoAi = UCase(NotaCode)
                Return CodigoAi
            Case 1
                CodigoAi = (NotaCode)
                Return CodigoAi
            Case 2  'INTERLEAVED 2/5
                Temp = ""
                ' Non-digit characters are dropped one at a time. For example, "12a345" becomes
                ' "12345", and the odd length then gets a leading zero, giving "012345".
                For I = 1 To Len(NotaCode)
                    If IsNumeric(Mid(NotaCode, I, 1)) Then
                        Temp = Temp & Mid(NotaCode, I, 1)
                    End If
                Next I
                NotaCode = Temp
                ' Interleaved digits are encoded in pairs, so an odd-length value is padded on the
                ' left with "0" to make the count even.
                If Len(NotaCode) Mod 2 = 1 Then
                    NotaCode = "0" & NotaCode
                End If
                CodigoAi = NotaCode
                Return CodigoAi
            Case 3
                Dim SomaLocal As Integer
                Dim Peso As Integer
                Dim Modulo As Integer
                Dim D As String
                Dim CheckNum As Integer
                Temp = ""
                For I = 1 To Len(NotaCode)
                    If IsNumeric(Mid(NotaCode, I, 1)) Then
                        Temp = Temp & Mid(NotaCode, I, 1)
                    End If
                Next I
                NotaCode = Temp
                Peso = 2
                ' The string "0" and each digit string D are converted to numbers implicitly. This
                ' arithmetic depends on VB's late conversion rules.
                SomaLocal = "0"
                ' A modulo-11 weighted sum is built from the rightmost digit leftward. The weights
                ' run 2 up to 9 and then wrap back to 2. Example: for "123", 3*2 + 2*3 + 1*4 = 16.
                For I = Len(NotaCode) To 1 Step -1
                    D = Mid(NotaCode, I, 1)
                    SomaLocal = SomaLocal + (D * Peso)
                    Peso = Peso + 1
                    If Peso = 10 Then Peso = 2
                Next I
                Modulo = SomaLocal Mod 11
                ' Remainders 0 and 1 both give check digit 0. Otherwise the check digit is 11
                ' minus the remainder. For the "123" example, 16 Mod 11 = 5, the check digit is 6,
                ' and the result is "1236". That has an even length, so no zero is added.
                If Modulo = 0 Or Modulo = 1 Then
                    CheckNum = 0
                Else
                    CheckNum = 11 - Modulo
                End If
                NotaCode = NotaCode & CheckNum
                ' Padding comes after the check digit is appended, so the length that is made even
                ' includes the check digit.
                If Len(NotaCode) Mod 2 = 1 Then
                    NotaCode = "0" & NotaCode
                End If
                CodigoAi = NotaCode
                Return CodigoAi
            Case 4 'EAN-8
                Dim EANTemp8 As String
                Temp = ""
                For I = 1 To Len(NotaCode)
                    If IsNumeric(Mid(NotaCode, I, 1)) Then
                        Temp = Temp & Mid(NotaCode, I, 1)
                    End If
                Next I
                EANTemp8 = Temp
                If Len(EANTemp8) = "8" Then EANTemp8 = Mid(EANTemp8, 1, 7)
                NotaCode = Mid(EANTemp8, 1, 7) 'limit the lenght to 7 digits
                CodigoAi = NotaCode
                Return CodigoAi
            Case 5 'EAN-13
                Dim EANTemp13 As String
                Temp = ""
                For I = 1 To Len(NotaCode)
                    If IsNumeric(Mid(NotaCode, I, 1)) Then
                        Temp = Temp & Mid(NotaCode, I, 1)
                    End If
                Next I
                EANTemp13 = Temp
                ' As with EAN-8, a 13-digit entry drops its final digit, and any longer entry is
                ' cut to its first 12 digits. Fewer than 12 digits are returned as they are.
                If Len(EANTemp13) = "13" Then EANTemp13 = Mid(EANTemp13, 1, 12)
                'Strip the Mod 10
                NotaCode = Mid(EANTemp13, 1, 12) 'limit the lenght to 12 digits
                CodigoAi = NotaCode
                Return CodigoAi
            Case 6 'UPC-A
                Dim EANTempA As String
                Temp = ""
                For I = 1 To Len(NotaCode)
                    If IsNumeric(Mid(NotaCode, I, 1)) Then
                        Temp = Temp & Mid(NotaCode, I, 1)
                    End If
                Next I
                EANTempA = Temp
                ' UPC-A keeps at most the first 11 digits. A 12-digit entry loses its trailing
                ' check digit first.
                If Len(EANTempA) = "12" Then EANTempA = Mid(EANTempA, 1, 11)
                NotaCode = Mid(EANTempA, 1, 11) 'limit the lenght to 11 digits
                CodigoAi = NotaCode
                Return CodigoAi
            Case 7 'UPC-E
                ' UPC-E only removes non-digits, with no length limit, padding or check digit.
                Temp = ""
                For I = 1 To Len(NotaCode)
                    If IsNumeric(Mid(NotaCode, I, 1)) Then
                        Temp = Temp & Mid(NotaCode, I, 1)
                    End If
                Next I
                NotaCode = Temp
                CodigoAi = NotaCode
                Return CodigoAi
            Case 8
                ' Case 8 upper-cases the text and case 9 keeps its case, and each adds its own
                ' leading marker character.
                CodigoAi = "Í" & UCase(NotaCode)
                Return CodigoAi
            Case 9
                CodigoAi = "Î" & (NotaCode)
                Return CodigoAi
            Case 10 'NW-7
                Temp = ""
                For I = 1 To Len(NotaCode)
                    If IsNumeric(Mid(NotaCode, I, 1)) Then
                        Temp = Temp & Mid(NotaCode, I, 1)
                    End If
                Next I
                NotaCode = Temp
                ' Digits are padded to an even count as in case 2. The "Ï" prefix is added only
                ' when digits remain, so input with no digits returns an empty string instead of a
                ' lone prefix.
                If Len(NotaCode) Mod 2 = 1 Then
                    NotaCode = "0" & NotaCode
                End If
                If NotaCode = "" Then
                    CodigoAi = ""
                Else
                    CodigoAi = "Ï" & NotaCode
                End If
                Return CodigoAi
            Case 11 'CODE-39ASCII
                CodigoAi = UCase(NotaCode)
                Return CodigoAi
            Case 12 'CODE-39ASCII
                CodigoAi = (NotaCode)
                Return CodigoAi
            Case 13 'CODE-39FULLASCII
                CodigoAi = UCase(NotaCode)
                Return CodigoAi
            Case 14 'CODE-39FULLASCII
                CodigoAi = (NotaCode)
                Return CodigoAi
            Case 15 'MSI/Plessey
                ' MSI/Plessey returns just the digits of the input, with no padding or check
                ' digit.
                Temp = ""
                For I = 1 To Len(NotaCode)
                    If IsNumeric(Mid(NotaCode, I, 1)) Then
                        Temp = Temp & Mid(NotaCode, I, 1)
                    End If
                Next I
                CodigoAi = Temp
                Return CodigoAi
            Case 16 'DUN-14
                'The system will verify if the number of characters is 13
                'and will automatically clear the last digit and
                'recalculate. This applies for example to customer that
                'enter the check number.
                'Load the original code
                NotaCode = RTrim(LTrim(NotaCode))
                Dim EANTempNorte As String
                Temp = ""
                For I = 1 To Len(NotaCode)
                    If IsNumeric(Mid(NotaCode, I, 1)) Then
                        Temp = Temp & Mid(NotaCode, I, 1)
                    End If
                Next I
                EANTempNorte = Temp
                If Len(EANTempNorte) = "13" Then EANTempNorte = Mid(EANTempNorte, 1, 12)
                'Strip the Mod 10
                NotaCode = Mid(EANTempNorte, 1, 12) 'limit the lenght to 12 digits
                'Calculate Mod 10 as EAN 128
                Dim Peso5 As Integer
                Dim Modulo5 As Integer
                Dim D5 As String
                Dim SomaLocal5 As Integer
                Dim CheckNum5 As Integer
                ' The weights alternate 3, 1, 3 and so on from the rightmost digit, because 4 - 3
                ' = 1 and 4 - 1 = 3. Example: for "123456789012" the weighted sum is 92, 92 Mod 10
                ' = 2, and the check digit is 10 - 2 = 8.
                Peso5 = 3
                SomaLocal5 = "0"
                For I = Len(NotaCode) To 1 Step -1
                    D5 = Mid(NotaCode, I, 1)
                    SomaLocal5 = SomaLocal5 + (D5 * Peso5)
                    Peso5 = 4 - Peso5
                Next I
                Modulo5 = SomaLocal5 Mod 10
                If Modulo5 <> 0 Then
                    CheckNum5 = 10 - Modulo5
                Else
                    CheckNum5 = 0
                End If
                ' The result is prefixed with "(01)0", so the example above returns
                ' "(01)01234567890128".
                CodigoAi = "(01)0" & NotaCode & CheckNum5
                Return CodigoAi
            Case 17 'EAN-128

                Dim Montou As Boolean = False
                Dim ConexaoBarcodesSelecionado As OleDb.OleDbConnection
                Dim SqlBarcodesSelecionado As String
                Dim BancoBarcodesSelecionado As OleDb.OleDbDataReader
                ' The connection is opened before any parsing. Both the syntax checks and the
                ' per-AI lookups of tblAi use it.
                ConexaoBarcodesSelecionado = New OleDb.OleDbConnection(Variaveis.CaminhoAi)
                ConexaoBarcodesSelecionado.Open()
                Dim is01 As String
                Dim Funcao As String
                Dim ProxSelecionado As Integer


                Dim NotaCodeOriginal As String

                Dim LenOriginal As Integer
                LenOriginal = Len(NotaCode)
                NotaCodeOriginal = ""
                Dim ProxOriginal As Integer
                ProxOriginal = 1
                Dim TProximo As String
                Dim LastAi As String
                LastAi = ""
                Funcao = ""
                Dim PositionBracket As Integer = 0
                Dim StartBracket1 As Boolean
                StartBracket1 = False
                Dim FinishBracket1 As Boolean
                FinishBracket1 = False
                ' The value must start with "(". If the first bracket is anywhere else, or
                ' missing, the entry is rejected and an empty string is returned.
                PositionBracket = InStr(1, NotaCode, "(", CompareMethod.Binary)
                If PositionBracket <> 1 Then
                    Funcao = "AI Code as not found in your code."
                    MsgBox(Funcao, vbInformation, "Attention")
                    NotaCodeOriginal = ""
                Else
                    ProxSelecionado = 1
                    Do
                        While ProxSelecionado <= LenOriginal
                            TProximo = Mid(NotaCode, ProxSelecionado, 1)
                            NotaCodeOriginal = NotaCodeOriginal & Mid(NotaCode, ProxOriginal, 1)
                            ProxSelecionado = ProxSelecionado + 1
                            ProxOriginal = ProxOriginal + 1
                            If TProximo = "(" Then
                                ' A second "(" before the current AI has been fully processed is
                                ' treated as malformed input.
                                If StartBracket1 = False Then
                                    StartBracket1 = True
                                Else
                                    Funcao = "AI Code as not found in your code."
                                    MsgBox(Funcao, vbInformation, "Attention")
                                    NotaCodeOriginal = ""
                                    GoTo FimBanco
                                End If
                                is01 = Mid(NotaCode, ProxSelecionado, 1)
                                ProxSelecionado = ProxSelecionado + 1
                            ElseIf TProximo = ")" Then
                                FinishBracket1 = True
                                Try
                                    ' LastAi holds the AI of the field that came before. AI 01
                                    ' directly followed by 02, or 02 directly followed by 01, is
                                    ' rejected.
                                    If LastAi = "01" And is01 = "02" Then
                                        Funcao = "You cannot use AI 01 together with AI 02"
                                        MsgBox(Funcao, vbInformation, "Attention")
                                        NotaCodeOriginal = ""
                                        GoTo FecharBanco
                                    End If
                                    If LastAi = "02" And is01 = "01" Then
                                        Funcao = "You cannot use AI 01 together with AI 02"
                                        MsgBox(Funcao, vbInformation, "Attention")
                                        NotaCodeOriginal = ""
                                        GoTo FecharBanco
                                    End If
                                    ' A four-digit AI that is not in this list is looked up by its
                                    ' first three digits only. For example, "3103" is searched as
                                    ' "310", while "8020" is searched as it stands.
                                    If Len(is01) = 4 Then
                                        If is01 <> "7001" And is01 <> "7002" And is01 <> "7003" And is01 <> "7004" And is01 <> "8001" And is01 <> "8002" And is01 <> "8003" And is01 <> "8004" And is01 <> "8005" And is01 <> "8006" And is01 <> "8007" And is01 <> "8008" And is01 <> "8018" And is01 <> "8020" And is01 <> "8100" And is01 <> "8101" And is01 <> "8102" And is01 <> "8110" Then
                                            is01 = Mid(is01, 1, 3)
                                        End If
                                    End If
                                    ' The AI is passed as a command parameter, not joined into the
                                    ' SQL text. The row gives whether the field is variable
                                    ' (Variavel), its length (Comprimento), its data type
                                    ' (TipoDado) and whether a marker must follow it (UsarFnc1).
                                    SqlBarcodesSelecionado = "Select Variavel, Comprimento, TipoDado, UsarFnc1 From tblAi Where Ai=?"
                                    Dim ComandoBarcodesSelecionado As OleDb.OleDbCommand = New OleDb.OleDbCommand(SqlBarcodesSelecionado, ConexaoBarcodesSelecionado)
                                    ComandoBarcodesSelecionado.Parameters.AddWithValue("@Ai", is01)
                                    BancoBarcodesSelecionado = ComandoBarcodesSelecionado.ExecuteReader()
                                    If BancoBarcodesSelecionado.Read = False Then
                                        Funcao = "The AI: " & is01 & " was not valid."
                                        MsgBox(Funcao, vbInformation, "Attention")
                                        NotaCodeOriginal = ""
                                        GoTo FecharBanco
                                    End If
                                    Dim VariavelSelecionado As Integer
                                    Dim DPostFlag As Integer
                                    Dim USelecionado As Integer
                                    Dim FnC As Integer
                                    Dim NewI As Integer
                                    Dim DataInSelecionado As String
                                    Dim LenSelecionado As Integer
                                    VariavelSelecionado = BancoBarcodesSelecionado("Variavel")
                                    NewI = BancoBarcodesSelecionado("Comprimento")
                                    DPostFlag = BancoBarcodesSelecionado("TipoDado")
                                    USelecionado = BancoBarcodesSelecionado("UsarFnc1")
                                    ' The reader is closed right after its four values are copied,
                                    ' so the connection is free for the next AI's command.
                                    BancoBarcodesSelecionado.Close()
                                    DataInSelecionado = ""
                                    FnC = ProxSelecionado
                                    ' Field data runs from just after ")" up to the next "(" or
                                    ' the end of the input. Reaching a "(" marks that another AI
                                    ' follows: it sets Montou and records this AI as LastAi.
                                    While FnC <= LenOriginal
                                        TProximo = Mid(NotaCode, FnC, 1)
                                        NotaCodeOriginal = NotaCodeOriginal & Mid(NotaCode, ProxOriginal, 1)
                                        If TProximo <> "(" Then
                                            DataInSelecionado = DataInSelecionado & Mid(NotaCode, FnC, 1)
                                            FnC = FnC + 1
                                            ProxOriginal = ProxOriginal + 1
                                        Else
                                            LastAi = is01
                                            Montou = True
                                            Exit While
                                        End If
                                    End While

                                    LenSelecionado = Len(DataInSelecionado)
                                    ' Variavel 0 requires exactly Comprimento characters. Variavel
                                    ' 1 allows up to Comprimento characters. Any other value skips
                                    ' the length check.
                                    Select Case VariavelSelecionado
                                        Case 0 'FIXED LENGTH
                                            If LenSelecionado <> NewI Then
                                                Funcao = "AI: " & is01 & " must have " & NewI & " characters."
                                                MsgBox(Funcao, vbInformation, "Attention")
                                                NotaCodeOriginal = ""
                                                GoTo FecharBanco
                                            End If
                                        Case 1
                                            If LenSelecionado > NewI Then
                                                Funcao = "AI: " & is01 & " with length greater than " & NewI & " characters."
                                                MsgBox(Funcao, vbInformation, "Attention")
                                                NotaCodeOriginal = ""
                                                GoTo FecharBanco
                                            End If
                                    End Select
                                    ' TipoDado 0 demands numeric data. Other types accept any
                                    ' characters.
                                    If DPostFlag = 0 Then
                                        If IsNumeric(DataInSelecionado) = True Then
                                            DataInSelecionado = DataInSelecionado
                                        Else
                                            Funcao = "The AI: " & is01 & " must contain only numbers."
                                            MsgBox(Funcao, vbInformation, "Attention")
                                            NotaCodeOriginal = ""
                                            GoTo FecharBanco
                                        End If
                                    End If
                                    ' When another AI follows, the scan resumes at that "(" and
                                    ' the AI text and data buffers are cleared for it.
                                    If Montou Then
                                        is01 = ""
                                        DataInSelecionado = ""
                                        ProxSelecionado = FnC
                                    End If
                                    ' The "Ì" marker is inserted only for fields whose tblAi row
                                    ' asks for it, and only when the field does not end the input.
                                    If USelecionado = 1 And FnC < LenOriginal Then
                                        NotaCodeOriginal = NotaCodeOriginal & "Ì"
                                        ProxOriginal = ProxOriginal + 1
                                        Exit While
                                    Else
                                        ProxOriginal = ProxSelecionado
                                    End If
                                Catch ex As OleDb.OleDbException
                                    Funcao = "Unable to access the AI definitions"
                                    MsgBox(Funcao, vbInformation, "Error")
                                    NotaCodeOriginal = ""
                                    GoTo FecharBanco
                                End Try
                                Exit While
                            Else
                                is01 = is01 & Mid(NotaCode, ProxSelecionado - 1, 1)
                            End If
                        End While
                        ' The outer Do repeats once for each further AI. The bracket flags are
                        ' reset so each "(" ... ")" pair is checked on its own. When no following
                        ' AI was found, the parse stops.
                        If Montou Then
                            Montou = False
                            StartBracket1 = False
                            FinishBracket1 = False
                        Else
                            Exit Do
                        End If
                    Loop
                    ' Mid with no length returns the tail from LenOriginal, which is the single
                    ' last character that the lagging copy has not yet added.
                    NotaCodeOriginal = NotaCodeOriginal & Mid(NotaCode, LenOriginal)
                    Dim Full As String
                    Full = Replace(NotaCodeOriginal, "(", "")
                    Dim Full2 As String
                    Full2 = Replace(Full, ")", "")
                    ' The 48-character limit is checked on the text without brackets but with any
                    ' inserted markers. Markers can therefore push valid-looking data over the
                    ' limit.
                    If Len(Full2) > 48 Then
                        Funcao = "An EAN 128 barcode cannot be longer than 48 characters. Your data may be less than 48 characters but some function codes was compulsorily included."
                        MsgBox(Funcao, vbInformation, "Attention")
                        NotaCodeOriginal = ""
                    End If
FecharBanco:
                    Try
                        ' If no reader was created, this check throws and the empty Catch absorbs
                        ' the error. The Finally still closes the connection.
                        If Not BancoBarcodesSelecionado.IsClosed Then BancoBarcodesSelecionado.Close()
                    Catch ex As Exception
                    Finally
                        ConexaoBarcodesSelecionado.Close()
                        BancoBarcodesSelecionado = Nothing
                        ConexaoBarcodesSelecionado = Nothing
                    End Try
                End If
FimBanco:

                ' A "(" that was never followed by ")" leaves the two flags unequal, and the whole
                ' value is rejected.
                If StartBracket1 = FinishBracket1 Then

                Else
                    Funcao = "AI Code as not found in your code."
                    MsgBox(Funcao, vbInformation, "Attention")
                    NotaCodeOriginal = ""

                End If
                ' On success the result keeps its parentheses and any inserted markers. On any
                ' failure it is an empty string.
                CodigoAi = NotaCodeOriginal
                Return CodigoAi
            Case 18 'DataBarOmniDirectional
                ' Cases 18 to 24 all return the trimmed text unchanged, with no filtering or check
                ' digit.
                CodigoAi = NotaCode
                Return CodigoAi
            Case 19 'DataBarTruncated
                CodigoAi = NotaCode
                Return CodigoAi
            Case 20 'DataBarStacked
                CodigoAi = NotaCode
                Return CodigoAi
            Case 21 'DataBarStackedOmniDirectional
                CodigoAi = NotaCode
                Return CodigoAi
            Case 22 'DataBarExpanded
                CodigoAi = NotaCode
                Return CodigoAi
            Case 23 'DataBarLimited
                CodigoAi = NotaCode
                Return CodigoAi
            Case 24 'DataBarExpandedStacked
                CodigoAi = NotaCode
                Return CodigoAi

        End Select

    End Function

End Class
