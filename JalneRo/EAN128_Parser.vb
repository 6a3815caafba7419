''' <summary>
''' Splits a scanned GS1-128 string that begins with "]C1" into its application-identifier (AI)
''' fields and keeps each one in a private field, exposed through read-only properties. ParseCode
''' strips the prefix and the code-set markers, then loops, taking one AI off the front of the
''' remaining string on each pass. Each AI is read either by fixed length or up to the '?'
''' terminator, and the first malformed part raises EAN128_Parsing_Error and returns False.
''' ParseCode never resets earlier values, so Cleanup must run before each new scan, or stale fields
''' leak into the properties and into BarCodeLabelType, which classifies the label from which fields
''' are filled.
''' </summary>
Public Class EAN128_Parser

  ''' <summary>
  ''' Raised with a readable message just before ParseCode returns False. RaiseEvent runs the
  ''' handlers synchronously, so they finish before the caller sees the result.
  ''' </summary>
  Public Event EAN128_Parsing_Error(ByVal ErrorText As String)
  ''' <summary>
  ''' Ends a variable-length field (AIs 10, 21, 37, 240, 401, 9X, 93, 310X and 330X). Where it is
  ''' absent, those branches fall back to a length cap or take the rest of the string.
  ''' </summary>
  Private Const TERMINATOR As Char = "?"c

#Region "Values"
  Private mAI_00_SSCC As String = ""
  Private mAI_01_EAN_VSE As String = ""
  Private mAI_02_EAN_TE As String = ""
  Private mAI_10_CHARGE As String = ""
  Private mAI_15_MHD As String = ""
  Private mAI_20_VARIANTE As String = ""
  Private mAI_21_SERIENNR As String = ""
  Private mAI_37_QTY As String = ""
  Private mAI_93_HERSTELLER As String = ""
  Private mAI_9X_INTERNAL As String = ""
  Private mAI_240_PRODARTINFO As String = ""

  ''' <summary>
  ''' Both weights are stored already scaled by the decimal-position digit of the AI, so they hold
  ''' real kilogram values rather than raw digit strings.
  ''' </summary>
  Private mAI_310X_WEIGHT_KG As Double = 0
  Private mAI_330X_WEIGHT_KG_Brutto As Double = 0

  Private mAI_401_SHIPMENT_NO As String = ""
#End Region

#Region "Properties"
  Public ReadOnly Property AI_00_SSCC() As String
    Get
      Return mAI_00_SSCC
    End Get
  End Property

  Public ReadOnly Property AI_01_EAN_VSE() As String
    Get
      Return mAI_01_EAN_VSE
    End Get
  End Property

  Public ReadOnly Property AI_02_EAN_TE() As String
    Get
      Return mAI_02_EAN_TE
    End Get
  End Property

  Public ReadOnly Property AI_240_PRODARTINFO() As String
    Get
      Return mAI_240_PRODARTINFO
    End Get
  End Property

  Public ReadOnly Property AI_10_CHARGE() As String
    Get
      ' ParseCode can store up to 20 characters here, but callers only ever see the first 10,
      ' uppercased.
      If mAI_10_CHARGE.Length > 10 Then
        Return mAI_10_CHARGE.ToUpper.Substring(0, 10)
      Else
        Return mAI_10_CHARGE.ToUpper
      End If
    End Get
  End Property

  Public ReadOnly Property AI_15_MHD() As String
    Get
      Return mAI_15_MHD
    End Get
  End Property

  Public ReadOnly Property AI_20_VARIANTE() As String
    Get
      Return mAI_20_VARIANTE.ToUpper
    End Get
  End Property

  Public ReadOnly Property AI_21_SERIENNR() As String
    Get
      Return mAI_21_SERIENNR.ToUpper
    End Get
  End Property

  Public ReadOnly Property AI_37_QTY() As String
    Get
      Return mAI_37_QTY
    End Get
  End Property

  Public ReadOnly Property AI_310X_WEIGHT_KG() As Double
    Get
      Return mAI_310X_WEIGHT_KG
    End Get
  End Property

  Public ReadOnly Property AI_330X_WEIGHT_KG_Brutto() As Double
    Get
      Return mAI_330X_WEIGHT_KG_Brutto
    End Get
  End Property

  Public ReadOnly Property AI_401_SHIPMENT_NO() As String
    Get
      Return mAI_401_SHIPMENT_NO
    End Get
  End Property

  Public ReadOnly Property AI_93_HERSTELLER() As String
    Get
      Return mAI_93_HERSTELLER.ToUpper
    End Get
  End Property


  Public ReadOnly Property EAN() As String
    Get
      ' AI 01 takes precedence, so AI 02 is used only when no 01 was scanned; the result is empty
      ' if neither is present.
      If mAI_01_EAN_VSE <> "" Then
        Return mAI_01_EAN_VSE
      Else
        Return mAI_02_EAN_TE
      End If
    End Get
  End Property

#End Region

  ''' <summary>
  ''' Set to True only at the successful ends of ParseCode and cleared only by Cleanup, so a failed
  ''' parse after a good one still reports True until Cleanup runs.
  ''' </summary>
  Dim HasValidCodeX As Boolean = False
  Public ReadOnly Property HasValidCode() As Boolean
    Get
      Return HasValidCodeX
    End Get
  End Property

  Friend Enum BarCodeLabelTypes
    Mixed = 0
    SSCC = 1
    SSCCTop = 2
    SSCCBottom = 3
    SSCCBottomStripped = 4
    VSE = 5
    None = 6
  End Enum

  ''' <summary>
  ''' The checks run top to bottom and the first full match wins; any combination not listed falls
  ''' through to Mixed. For example, a scan with SSCC, EAN, batch, best-before date and quantity but
  ''' no variant yields SSCC.
  ''' </summary>
  Friend ReadOnly Property BarCodeLabelType() As BarCodeLabelTypes
    Get
      If Not HasValidCodeX Then

        Return BarCodeLabelTypes.None

      ElseIf AI_00_SSCC = "" And _
             EAN <> "" And _
             AI_10_CHARGE <> "" And _
             AI_15_MHD <> "" And _
             AI_20_VARIANTE = "" And _
             AI_37_QTY = "" Then

        Return BarCodeLabelTypes.VSE

      ElseIf AI_00_SSCC <> "" And _
             EAN <> "" And _
             AI_10_CHARGE <> "" And _
             AI_15_MHD <> "" And _
             AI_20_VARIANTE = "" And _
             AI_37_QTY <> "" Then

        Return BarCodeLabelTypes.SSCC

      ElseIf AI_00_SSCC = "" And _
             EAN <> "" And _
             AI_10_CHARGE = "" And _
             AI_15_MHD <> "" And _
             AI_20_VARIANTE = "" And _
             AI_37_QTY <> "" Then

        Return BarCodeLabelTypes.SSCCTop

      ElseIf AI_00_SSCC <> "" And _
             EAN = "" And _
             AI_10_CHARGE <> "" And _
             AI_15_MHD = "" And _
             AI_20_VARIANTE = "" And _
             AI_37_QTY = "" Then

        Return BarCodeLabelTypes.SSCCBottom

      ElseIf AI_00_SSCC <> "" And _
             EAN = "" And _
             AI_10_CHARGE = "" And _
             AI_15_MHD = "" And _
             AI_20_VARIANTE = "" And _
             AI_37_QTY = "" Then

        Return BarCodeLabelTypes.SSCCBottomStripped

      Else

        Return BarCodeLabelTypes.Mixed

      End If

    End Get
  End Property


  Public Function ParseCode(ByVal ScannedString As String) As Boolean

    Try

      ' The prefix test accepts only "]C1" or "]c1". A Nothing argument throws here and is caught
      ' by the outer Catch, which reports an unknown AI.
      If ScannedString.StartsWith("]C1") Or ScannedString.StartsWith("]c1") Then
        ' Startzeichen entfernen -> ok
      Else
        RaiseEvent EAN128_Parsing_Error("Die scheint kein EAN128 zu sein. Dem Code fehlen die Startzeichen ']C1'")
        Return False
      End If

      Dim CodeString As String = ScannedString.Substring(3)

      ' These two-character markers are removed anywhere in the string, including inside data
      ' values that happen to contain them.
      CodeString = CodeString.Replace("A}", "")
      CodeString = CodeString.Replace("a}", "")
      CodeString = CodeString.Replace("B}", "")
      CodeString = CodeString.Replace("b}", "")
      CodeString = CodeString.Replace("C}", "")
      CodeString = CodeString.Replace("c}", "")

      Dim Done As Boolean
      ' Each branch consumes its AI and value from the front of CodeString. The ElseIf order
      ' matters only where prefixes overlap: "240" is tested before the two-digit "24" would ever
      ' be reached, and the three-digit weight AIs have their own prefixes.
      Do

        If CodeString.StartsWith("00") Then
          ' The SSCC is 18 fixed digits after "00", so 20 characters are consumed; a shorter
          ' remainder is rejected rather than read partially.
          If CodeString.Length < 20 Then
            RaiseEvent EAN128_Parsing_Error("The length of the SSCC part of the code is not propper.")
            Return False
          Else
            mAI_00_SSCC = CodeString.Substring(2, 18)
            CodeString = CodeString.Substring(20)
          End If

        ElseIf CodeString.StartsWith("01") Then

          ' The article number is 14 fixed digits after the two-digit AI, for 16 characters in
          ' total; AI 02 below follows the same layout.
          If CodeString.Length < 16 Then
            RaiseEvent EAN128_Parsing_Error("The length of the EAN_VSE part of the code is not propper.")
            Return False
          Else
            mAI_01_EAN_VSE = CodeString.Substring(2, 14)
            CodeString = CodeString.Substring(16)
          End If

        ElseIf CodeString.StartsWith("02") Then

          If CodeString.Length < 16 Then
            RaiseEvent EAN128_Parsing_Error("The length of the EAN_TE part of the code is not propper.")
            Return False
          Else
            mAI_02_EAN_TE = CodeString.Substring(2, 14)
            CodeString = CodeString.Substring(16)
          End If

        ElseIf CodeString.StartsWith("10") Then

          ' The test uses > 0 because index 0 is always '1'. Example: "10AB12?15…" gives
          ' terminator index 6, value "AB12", and the rest resumes after the '?'.
          If CodeString.IndexOf(TERMINATOR) > 0 Then
            mAI_10_CHARGE = CodeString.Substring(2, CodeString.IndexOf(TERMINATOR) - 2)
            ' A colon cuts the batch to the part ending two characters before it, so "AB12:3"
            ' becomes "AB". A colon at index 1 gives a negative length, which throws and ends in
            ' the outer Catch.
            If mAI_10_CHARGE.IndexOf(":") > 0 Then
              mAI_10_CHARGE = mAI_10_CHARGE.Substring(0, mAI_10_CHARGE.IndexOf(":") - 2)
            End If
            CodeString = CodeString.Substring(CodeString.IndexOf(TERMINATOR) + 1)
          Else
            ' With no terminator, at most 20 characters are taken when more follow, otherwise
            ' everything after the AI; the colon trimming is repeated in both cases.
            If CodeString.Length > 22 Then
              mAI_10_CHARGE = CodeString.Substring(2, 20)
              CodeString = CodeString.Substring(22, CodeString.Length - 22)
              If mAI_10_CHARGE.IndexOf(":") > 0 Then
                mAI_10_CHARGE = mAI_10_CHARGE.Substring(0, mAI_10_CHARGE.IndexOf(":") - 2)
              End If
            Else
              mAI_10_CHARGE = CodeString.Substring(2, CodeString.Length - 2)
              If mAI_10_CHARGE.IndexOf(":") > 0 Then
                mAI_10_CHARGE = mAI_10_CHARGE.Substring(0, mAI_10_CHARGE.IndexOf(":") - 2)
              End If
              CodeString = ""
            End If
          End If

        ElseIf CodeString.StartsWith("90") Or _
               CodeString.StartsWith("91") Or _
               CodeString.StartsWith("92") Or _
               CodeString.StartsWith("94") Or _
               CodeString.StartsWith("95") Or _
               CodeString.StartsWith("96") Or _
               CodeString.StartsWith("97") Or _
               CodeString.StartsWith("98") Or _
               CodeString.StartsWith("99") Then

          ' Any 9X AI other than 93 writes the same field, so only the last one scanned is kept.
          ' The cap without a terminator is 30 characters.
          If CodeString.IndexOf(TERMINATOR) > 0 Then
            mAI_9X_INTERNAL = CodeString.Substring(2, CodeString.IndexOf(TERMINATOR) - 2)
            CodeString = CodeString.Substring(CodeString.IndexOf(TERMINATOR) + 1)
          Else
            If CodeString.Length > 32 Then
              mAI_9X_INTERNAL = CodeString.Substring(2, 30)
              CodeString = CodeString.Substring(32)
            Else
              mAI_9X_INTERNAL = CodeString.Substring(2, CodeString.Length - 2)
              CodeString = ""
            End If
          End If

        ElseIf CodeString.StartsWith("93") Then

          ' Same pattern as the 9X branch, with a 30-character cap, but kept in its own field and
          ' uppercased when read.
          If CodeString.IndexOf(TERMINATOR) > 0 Then
            mAI_93_HERSTELLER = CodeString.Substring(2, CodeString.IndexOf(TERMINATOR) - 2)
            CodeString = CodeString.Substring(CodeString.IndexOf(TERMINATOR) + 1)
          Else
            If CodeString.Length > 32 Then
              mAI_93_HERSTELLER = CodeString.Substring(2, 30)
              CodeString = CodeString.Substring(32)
            Else
              mAI_93_HERSTELLER = CodeString.Substring(2, CodeString.Length - 2)
              CodeString = ""
            End If
          End If

        ElseIf CodeString.StartsWith("240") Then

          ' The three-digit AI shifts every offset by one: the value starts at index 3 and the cap
          ' consumes 33 characters.
          If CodeString.IndexOf(TERMINATOR) > 0 Then
            mAI_240_PRODARTINFO = CodeString.Substring(3, CodeString.IndexOf(TERMINATOR) - 3)
            CodeString = CodeString.Substring(CodeString.IndexOf(TERMINATOR) + 1)
          Else
            If CodeString.Length > 33 Then
              mAI_240_PRODARTINFO = CodeString.Substring(3, 30)
              CodeString = CodeString.Substring(33)
            Else
              mAI_240_PRODARTINFO = CodeString.Substring(3, CodeString.Length - 3)
              CodeString = ""
            End If
          End If

        ElseIf CodeString.StartsWith("15") Or CodeString.StartsWith("13") Then

          ' AIs 13 and 15 both land in the same field, as the raw six-character string with no
          ' date conversion; a later one overwrites an earlier one.
          If CodeString.Length < 8 Then
            RaiseEvent EAN128_Parsing_Error("The length of the MHD part of the code is not propper.")
            Return False
          Else
            mAI_15_MHD = CodeString.Substring(2, 6)
            CodeString = CodeString.Substring(8)
          End If

        ElseIf CodeString.StartsWith("20") Then

          ' The variant is exactly two characters after the AI.
          If CodeString.Length < 4 Then
            RaiseEvent EAN128_Parsing_Error("The length of the VARIANTE part of the code is not propper.")
            Return False
          Else
            mAI_20_VARIANTE = CodeString.Substring(2, 2)
            CodeString = CodeString.Substring(4)
          End If

        ElseIf CodeString.StartsWith("21") Then

          ' Same scheme as the batch branch (terminator, else a 20-character cap), but without the
          ' colon trimming.
          If CodeString.IndexOf(TERMINATOR) > 0 Then
            mAI_21_SERIENNR = CodeString.Substring(2, CodeString.IndexOf(TERMINATOR) - 2)
            CodeString = CodeString.Substring(CodeString.IndexOf(TERMINATOR) + 1)
          Else
            If CodeString.Length > 22 Then
              mAI_21_SERIENNR = CodeString.Substring(2, 20)
              CodeString = CodeString.Substring(22, CodeString.Length - 22)
            Else
              mAI_21_SERIENNR = CodeString.Substring(2, CodeString.Length - 2)
              CodeString = ""
            End If
          End If

        ElseIf CodeString.StartsWith("37") Then

          If CodeString.IndexOf(TERMINATOR) > 0 Then
            ' Val reads only the leading numeric part, so "0012?" stores "12" and a non-numeric
            ' value stores "0". There is no length cap, so without a terminator this AI swallows
            ' the rest of the code.
            mAI_37_QTY = CStr(Val(CodeString.Substring(2, CodeString.IndexOf(TERMINATOR) - 2)))
            CodeString = CodeString.Substring(CodeString.IndexOf(TERMINATOR) + 1)
          Else
            mAI_37_QTY = CStr(Val(CodeString.Substring(2, CodeString.Length - 2)))
            CodeString = ""
          End If

        ElseIf CodeString.StartsWith("310") Then
          ' Layout is "310", one decimal-position digit, then up to six digits. Example:
          ' "3102001250" gives Val("001250") = 1250, scaled by 10^-2 to 12.5 kg, with Offset 10
          ' leaving "".
          Dim Pos As Integer
          Dim Offset As Integer

          ' Try to convert an existing number
          Try
            Pos = CodeString.IndexOf(TERMINATOR)

            ' Pos picks how many value digits exist before the terminator. At 9 or 8 the
            ' terminator sits just after five or four digits, and Offset also skips it. At -1 or
            ' beyond 9, six digits are taken and a string shorter than 10 characters throws into
            ' the Catch.
            Select Case Pos
              Case Is = -1
                ' Terminator not found. Get last possible 6 Digits
                mAI_310X_WEIGHT_KG = (Val(CodeString.Substring(4, 6)))
                Offset = 10
              Case Is > 9
                ' Get six digits
                mAI_310X_WEIGHT_KG = (Val(CodeString.Substring(4, 6)))
                Offset = 10
              Case Is = 9
                ' Minimum 5 digits
                mAI_310X_WEIGHT_KG = (Val(CodeString.Substring(4, 5)))
                Offset = 10
              Case Is = 8
                ' Minimum 4 digits
                mAI_310X_WEIGHT_KG = (Val(CodeString.Substring(4, 4)))
                Offset = 9
              ' Reached for 0 to 7, since -1 already matched the first case; fewer than four
              ' digits are refused.
              Case Is < 8
                RaiseEvent EAN128_Parsing_Error("AI310(X) hat falsches Format. Prüfen Sie den Code: " & ScannedString)
                Return False
            End Select


            ' Calculate deviation
            mAI_310X_WEIGHT_KG = mAI_310X_WEIGHT_KG * (10 ^ ((CInt(CodeString.Substring(3, 1))) * -1))

            ' Cut off parsed part
            CodeString = CodeString.Substring(Offset)

          Catch ex As Exception
            ' Catches both a Substring past the end of the string and a non-digit decimal-position
            ' character that CInt cannot convert.
            RaiseEvent EAN128_Parsing_Error("AI310(X) hat falsches Format. Prüfen Sie den Code: " & ScannedString)
            Return (False)
          End Try

        ElseIf CodeString.StartsWith("330") Then

          ' Try to convert an existing number
          Dim Pos As Integer
          ' Mirrors the AI 310X branch exactly, for the gross weight with its own scaling digit.
          Dim Offset As Integer
          Try
            Pos = CodeString.IndexOf(TERMINATOR)

            Select Case Pos
              Case Is = -1
                ' Terminator not found. Get next possible 6 Digits
                mAI_330X_WEIGHT_KG_Brutto = (Val(CodeString.Substring(4, 6)))
                Offset = 10
              Case Is > 9
                ' Get six digits
                mAI_330X_WEIGHT_KG_Brutto = (Val(CodeString.Substring(4, 6)))
                Offset = 10
              Case Is = 9
                ' Minimum 5 digits
                mAI_330X_WEIGHT_KG_Brutto = (Val(CodeString.Substring(4, 5)))
                Offset = 10
              Case Is = 8
                ' Minimum 4 digits
                mAI_330X_WEIGHT_KG_Brutto = (Val(CodeString.Substring(4, 4)))
                Offset = 9
              Case Is < 8
                RaiseEvent EAN128_Parsing_Error("AI330(X) hat falsches Format. Prüfen Sie den Code: " & ScannedString)
                Return False
            End Select

            ' Calculate deviation
            mAI_330X_WEIGHT_KG_Brutto = mAI_330X_WEIGHT_KG_Brutto * (10 ^ ((CInt(CodeString.Substring(3, 1))) * -1))


            ' Cut off parsed part
            CodeString = CodeString.Substring(Offset)

          Catch ex As Exception
            RaiseEvent EAN128_Parsing_Error("AI330(X) hat falsches Format. Prüfen Sie den Code: " & ScannedString)
            Return (False)
          End Try

        ElseIf CodeString.StartsWith("401") Then

          ' The shipment number has no length cap; without a terminator it takes everything left.
          If CodeString.IndexOf(TERMINATOR) > 0 Then
            mAI_401_SHIPMENT_NO = CodeString.Substring(3, CodeString.IndexOf(TERMINATOR) - 3)
            CodeString = CodeString.Substring(CodeString.IndexOf(TERMINATOR) + 1)
          Else
            mAI_401_SHIPMENT_NO = CodeString.Substring(3, CodeString.Length - 3)
            CodeString = ""
          End If

          ' CodeString empty or NUL -> Done
        ElseIf CodeString = "" Or CodeString = ChrW(0) Then
          ' Only reached when the loop starts with nothing left (e.g. "]C1" alone) or with a lone
          ' NUL character. A string emptied by a branch instead exits through the Done check
          ' below, so "]C1" alone returns True with every field empty.
          HasValidCodeX = True
          Return True

        Else
          ' Also hit by a stray leading '?' left behind after a fixed-length or weight field.
          RaiseEvent EAN128_Parsing_Error("Es wurde ein unbekannter AI gefunden. Prüfen Sie den Code: " & CodeString)
          Return False
        End If

        ' Checked after every consumed AI, so a code that ends exactly after its last field
        ' finishes here rather than in the empty-string branch.
        If CodeString.Length = 0 Then Done = True

      Loop Until Done

      HasValidCodeX = True

      Return HasValidCodeX

    Catch ex As Exception
      ' Any exception not handled inside a branch ends up here and reports the whole scanned
      ' string.
      RaiseEvent EAN128_Parsing_Error("Es wurde ein unbekannter AI gefunden. Prüfen Sie den Code: " & ScannedString)
      Return False
    End Try

  End Function

  ''' <summary>
  ''' Resets every field and the validity flag; call it before each ParseCode so values from the
  ''' previous scan cannot survive.
  ''' </summary>
  Public Sub [Cleanup]()

    HasValidCodeX = False

    mAI_00_SSCC = ""
    mAI_01_EAN_VSE = ""
    mAI_02_EAN_TE = ""
    mAI_10_CHARGE = ""
    mAI_15_MHD = ""
    mAI_20_VARIANTE = ""
    mAI_21_SERIENNR = ""
    mAI_37_QTY = ""
    mAI_9X_INTERNAL = ""
    mAI_93_HERSTELLER = ""
    mAI_240_PRODARTINFO = ""

    mAI_310X_WEIGHT_KG = 0
    mAI_330X_WEIGHT_KG_Brutto = 0

    mAI_401_SHIPMENT_NO = ""

  End Sub

End Class
