' Rewrites a device's script before it runs. It first removes a leading "***" marker, reads a
' trailing "###" timeout and strips apostrophe remarks. It then makes a series of passes over the
' text: one each for RxCANFrame, RxJ1939, TxJ1939 and RxCANOpen, and two each for TxCANFrame and
' TxCANOpen. Each pass checks the keyword against ConFigDevice.Protocol and replaces quoted first
' indices (CAN IDs, PGNs or CANopen object names) with small numeric positions or slots. A local
' 30-row table pairs transmit IDs with slots, and the numeric-index passes run before the quoted
' passes so explicitly numbered slots are reserved before free ones are handed out. When a
' transmit ID gets a new slot, a declaration line is inserted before the reference, and the slots
' are flagged in TxMap_temp. Any error shows a message box, sets SyntaxError and returns an empty
' string.
Imports CCANLibrary
Imports System.Drawing.Imaging
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Runtime.InteropServices
Imports System.Globalization.CultureInfo
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape.GeneralDrawingObjects
Imports Dataweb.NShape.Layers
Imports Dataweb.NShape.Controllers
Imports Dataweb.NShape.WinFormsUI
Imports Microsoft.Win32.SafeHandles
Imports Microsoft.VisualBasic


Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the rewritten script, or an empty string after reporting the first error found.
    ''' timeout changes only when a "###" tail is present, so otherwise the caller's value survives.
    ''' TxMap_temp entries are only ever set to True and never cleared, so the caller must reset it;
    ''' the CAN and CANopen passes index it with slots up to 29, so it needs at least 30 elements.
    ''' SyntaxError is likewise only set to True. DeviceNo is zero-based: messages show it as
    ''' DeviceNo + 1, and it selects the row in every ConFigDevice table.
    ''' </summary>
    Private Function Pre_process_Script(ByVal code As String, ByRef timeout As UShort, ByRef TxMap_temp As Boolean(), Optional ByVal DeviceNo As Byte = 0, Optional ByRef SyntaxError As Boolean = False) As String

        ' Found flag for the receive passes; set once a quoted ID or PGN matches a configured
        ' receive entry and reset before each keyword.
        Dim i As Boolean
        ' Zero-based index in code of the first ')' after the current keyword; when the first
        ' index is rewritten, the text from j onward is kept.
        Dim j As Integer

        ' True when the current transmit ID, PGN or slot already has a row in TxCANID_m. It
        ' decides whether a row is added and whether a declaration line is inserted, and it serves
        ' the CAN, J1939 and CANopen passes alike.
        Dim PGNAlreadySet As Boolean
        ' Set for each candidate slot during the free-slot search; it stays True only if no
        ' existing row already uses that slot number.
        Dim IDFree As Boolean

        ' Start1 is normally the one-based position where the next InStr search begins, but inside
        ' each keyword it is briefly reused as a position within a substring; every loop resets it
        ' from Start2 before searching again. Start2 holds the zero-based index of the keyword's
        ' '('.
        Dim Start1 As Integer
        Dim Start2 As Integer
        ' Zero-based index of the keyword's first letter, the point where generated declaration
        ' lines are inserted so they come before the reference.
        Dim KeywordStart As Integer

        ' Parsed values: the plain variant holds a CAN (0) value, the 1 and 2 variants hold a
        ' CANopen function code and address, and the 1 variant is also reused for an RPDO number.
        Dim TxCANIdDecimalTEMP As Integer
        Dim TxCANIdDecimalTEMP1 As Integer
        Dim TxCANIdDecimalTEMP2 As Integer
        ' Row in TxCANID_m found for an already recorded CAN slot, so a repeated (0) assignment
        ' updates that row.
        Dim TxCANID_Current As Integer

        ' TxCANIdHexaTEMP carries the parsed first index and, after lookup, the slot or position
        ' written back into the script; the 2 variant holds a TPDO number and TxCANIDHexaTemp3 the
        ' second index.
        Dim TxCANIdHexaTEMP As Integer
        Dim TxCANIdHexaTEMP2 As Integer
        Dim TxCANIDHexaTemp3 As Integer
        Dim TxCANIDNameTEMP As String
        Dim TempString As String
        Dim TempStringArray() As String

        ' Number of rows in use in TxCANID_m. It carries over from one pass to the next, which is
        ' how the quoted-ID passes see the slots reserved by the numeric-index passes.
        Dim TxCANID_Quantity As Integer
        Dim Tx_index As Integer
        Dim Tx_index2 As Integer

        ' Transmit ID table of 30 rows, filled in insertion order. Column 0 holds the ID value: a
        ' CAN ID, a J1939 PGN, or a CANopen ID built from a function code shifted left 7 bits
        ' combined with address bits. Column 1 holds the slot number, 0 to 29, that the script
        ' uses as the first index.
        Dim TxCANID_m(29, 1) As Integer


        '-----------------------------------------------remove string-------------------------------------
        If code.Length >= 3 Then
            ' A leading "***" marker is dropped before anything else; only the first three
            ' characters are tested, with an exact comparison.
            If code.Substring(0, 3).Equals("***") Then
                code = code.Substring(3)
            End If
        End If

        If code Is Nothing Then
            timeout = 0
            Return ""
        End If

        ' InStrRev finds the last "###", so the timeout is the text after the final marker.
        ' Example: "a=1###500" gives Start1 = 4, Substring(6) = "500" and timeout = 500, and code
        ' becomes "a=1". Without a marker, timeout keeps its incoming value.
        Start1 = InStrRev(code, "###")
        If Start1 > 0 Then
            TempString = code.Substring(Start1 + 2)
            ' CUShort accepts only 0 to 65535; a tail that is not a number makes it throw, and
            ' this method does not catch that.
            timeout = CUShort(TempString)
            ' Everything from the first '#' of the marker onward is removed, so nothing after the
            ' timeout reaches the keyword passes.
            code = code.Substring(0, Start1 - 1)
        End If

        '---------------------remove remark(begin) '  end      '-------------------------
        Do While True
            If code Is Nothing Then
                Return ""
            End If

            ' Any apostrophe starts a remark, including one inside quoted text, because the search
            ' ignores quotes. Remarks are removed one at a time until none is left.
            Start1 = InStr(code, "'", CompareMethod.Text)
            If Start1 = 0 Then
                Exit Do
            End If


            ' Start2 is the one-based position of the first line feed after the apostrophe, so
            ' code.Substring(Start2) is the text of the following line.
            Start2 = InStr(Start1, code, vbLf, CompareMethod.Text)

            ' Text before the apostrophe is kept. The remark is dropped, and with CR LF endings so
            ' is the carriage return before the line feed.
            TempString = code.Substring(0, Start1 - 1)

            If Start2 = 0 Then
                ' A remark on the last line has no line feed after it, so the script simply ends
                ' at the apostrophe.
                code = TempString
            Else
                ' The remark and its line ending are replaced by one vbNewLine, which keeps the
                ' line break. Example: "a=1 'x" & vbCrLf & "b=2" gives Start1 = 5 and Start2 = 8,
                ' so code becomes "a=1 " & vbNewLine & "b=2".
                code = TempString & vbNewLine & code.Substring(Start2)
            End If

        Loop

        Dim TxCANIDString As String


        '-----------------------------------------------Name string is shifted to Value----------------------------------------------------------------------------------------------------------
        'RxCANFrame(Hexadecimal) 
        'RxCANFrame("0xffff")    
        'RxCANFrame(1111111b)    
        'RxCANFrame($22222222)  
        'RxCANFrame(255)        
        'TxCANFrame($444) 

        i = False
        Start1 = 1                                      'Start1 is the current position of code

        ' Receive pass for RxCANFrame. Each reference's first index is checked, and a quoted CAN
        ' ID is replaced by its position in the device's configured receive ID list.
        Do While True
            i = False
            ' CompareMethod.Text makes the search case-insensitive, and it matches the keyword
            ' anywhere, even inside a longer word.
            Start1 = InStr(Start1, code, "RxCANFrame", CompareMethod.Text)

            If Start1 = 0 Then

                Exit Do
            End If
            'Start1 is the position of RxCANFrame
            If ConFigDevice.Protocol <> 0 Then
                ' The protocol check runs only when the keyword is present, so a script without it
                ' passes whatever protocol is configured; protocol 0 is the plain CAN setting
                ' named in the message.
                MsgBox("RxCANFrame is only for CAN BUS Protocol, Not for J1939 or CANOpen", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            End If

            TxCANIDString = code.Substring(Start1 - 1 + 10)            'TxCANIDString is starting at "(" of RxCANFrame( 0x444 ), 10 because the lenght of "RxCANFrame" is 10

            ' Trim allows spaces or line breaks between the keyword and its '('.
            TxCANIDString = TxCANIDString.Trim

            ' The keyword must be followed by a parenthesised index; anything else ends processing
            ' with an error.
            If TxCANIDString.Chars(0) <> "("c Then
                MsgBox("RxCANFrame is array", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            Else 'RxCANFrame(  0x444
                ' Both searches start just after the keyword (one-based Start1 + 10) and subtract
                ' 1, so Start2 and j are the zero-based indices of this reference's '(' and of the
                ' first ')' after it. The index text therefore cannot contain parentheses itself.
                Start2 = InStr(Start1 + 10, code, "(", CompareMethod.Text) - 1
                j = InStr(Start1 + 10, code, ")", CompareMethod.Text) - 1

                ' Start1 now temporarily holds the one-based position of ')' within the trimmed
                ' remainder; it is used only to cut out the index text.
                Start1 = InStr(TxCANIDString, ")", CompareMethod.Text)

                If Start1 = 0 Then
                    MsgBox("RxCANFrame is array and you miss ')' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If

                ' The remainder starts with '(', so the index text runs from character 1 for
                ' Start1 - 2 characters. Example: "( 5 )" has ')' at position 5, which gives " 5 "
                ' and, after Trim, "5".
                TxCANIDNameTEMP = TxCANIDString.Substring(1, Start1 - 2)
                TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                ' Empty parentheses such as "RxCANFrame( )" are rejected once the spaces are
                ' trimmed.
                If TxCANIDNameTEMP = "" Then
                    MsgBox("RxCANFrame is array and you miss first index ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If

                '-------------RxCANFrame is "String"
                If TxCANIDNameTEMP.Chars(0) = """"c AndAlso TxCANIDNameTEMP.Last = """"c Then
                    TxCANIDNameTEMP = TxCANIDNameTEMP.Substring(1, TxCANIDNameTEMP.Length - 2)
                    TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                    Try
                        If TxCANIDNameTEMP.Length >= 2 Then
                            ' With a "0x" or "0X" prefix the ID is read as hexadecimal, since
                            ' Convert.ToInt32 with base 16 accepts the prefix; otherwise it is
                            ' read as decimal. So "0x444" gives 1092 while "444" gives 444.
                            If TxCANIDNameTEMP.Substring(0, 2) = "0x" OrElse TxCANIDNameTEMP.Substring(0, 2) = "0X" Then
                                TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP, 16)
                            Else
                                TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                            End If
                        Else
                            TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                        End If
                    Catch ex As Exception
                        MsgBox("First Index: " & TxCANIDNameTEMP & " of array RxCANFrame must be integer string ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End Try

                    ' Linear search through this device's configured receive IDs; the first
                    ' matching position replaces the ID. Example: with RxCANID entries 256 and
                    ' 1092, "0x444" becomes 1.
                    For Tx_index = 0 To ConFigDevice.RxCANIDQty(DeviceNo) - 1
                        If TxCANIdHexaTEMP = ConFigDevice.RxCANID(DeviceNo, Tx_index) Then
                            i = True
                            TxCANIdHexaTEMP = Tx_index
                            Exit For
                        End If
                    Next

                    ' An ID missing from the device's receive list is an error rather than being
                    ' passed through.
                    If i = False Then
                        MsgBox("CAN ID: " & TxCANIDNameTEMP & " of RxCANFrame does not belong to configureed received ID ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End If

                    ' The '(' at Start2 is kept, the index text is replaced, and everything from
                    ' the ')' at j onward is kept, so RxCANFrame("0x444")(3) turns into
                    ' RxCANFrame(1)(3).
                    code = code.Substring(0, Start2 + 1) & TxCANIdHexaTEMP.ToString & code.Substring(j)

                Else
                    'RxCANFrame(  1234
                    Try
                        ' Only decimal is accepted here; the value stays in the script unchanged
                        ' and is compared with the number of configured receive IDs.
                        TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                    Catch ex As Exception
                        MsgBox("First Index: " & TxCANIDNameTEMP & " of array RxCANFrame must be integer ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End Try
                    ' Positions run from 0 to RxCANIDQty - 1, so with three configured IDs an
                    ' index of 3 is rejected.
                    If TxCANIdHexaTEMP > ConFigDevice.RxCANIDQty(DeviceNo) - 1 Then
                        MsgBox("First Index of array RxCANFrame " & TxCANIDNameTEMP & " is too big", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End If
                End If
            End If
            ' Start2 + 1 is the one-based position of this reference's '(', so the next search
            ' starts one character later. This still holds after a rewrite, because text before
            ' Start2 is not changed.
            Start1 = Start2 + 2
        Loop


        '-------------------------------------------------------
        Start1 = 1
        ' The CAN transmit table starts empty on each call.
        TxCANID_Quantity = 0

        PGNAlreadySet = False

        ' First transmit pass for CAN. Only references with an unquoted, numeric first index are
        ' handled here, recording the slots and IDs the script assigns explicitly. Running it
        ' before the quoted-ID pass reserves those slots, so the later automatic assignment cannot
        ' hand them out again.
        Do While True
            Start1 = InStr(Start1, code, "TxCANFrame", CompareMethod.Text)

            If Start1 = 0 Then

                Exit Do
            End If
            KeywordStart = Start1 - 1

            If ConFigDevice.Protocol <> 0 Then
                MsgBox("TxCANFrame is only for CAN BUS Protocol, Not for J1939 or CANOpen", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            End If


            ' The keyword is 10 characters long, so this is the text right after "TxCANFrame".
            TxCANIDString = code.Substring(Start1 - 1 + 10)
            TxCANIDString = TxCANIDString.Trim

            If TxCANIDString.Chars(0) <> "("c Then
                MsgBox("TxCANFrame is array", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            Else 'TxCANFrame(  0x444
                Start2 = InStr(Start1 + 10, code, "(", CompareMethod.Text) - 1
                j = InStr(Start1 + 10, code, ")", CompareMethod.Text) - 1

                Start1 = InStr(TxCANIDString, ")", CompareMethod.Text)

                If Start1 = 0 Then
                    MsgBox("TxCANFrame is array and you miss ')' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If

                ' Same index extraction as for RxCANFrame: the text between '(' and the first ')'
                ' after it, trimmed.
                TxCANIDNameTEMP = TxCANIDString.Substring(1, Start1 - 2)
                TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                If TxCANIDNameTEMP = "" Then
                    MsgBox("TxCANFrame is array and you miss first index ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If
                ' A numeric first index is the slot number chosen by the script. Quoted first
                ' indices fall through untouched in this pass and are handled by the next loop.
                If TxCANIDNameTEMP.Chars(0) <> """"c OrElse TxCANIDNameTEMP.Last <> """"c Then


                    Try
                        TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                    Catch ex As Exception
                        MsgBox("First Index: " & TxCANIDNameTEMP & " of array TxCANFrame must be integer ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End Try

                    ' Slots are limited to 0 to 29, matching the 30 rows of TxCANID_m.
                    If TxCANIdHexaTEMP > 29 Then
                        MsgBox("First Index of array TxCANFrame " & TxCANIDNameTEMP & " cannot be bigger than 29", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End If

                    PGNAlreadySet = False

                    If TxCANID_Quantity > 0 Then

                        ' Looks for an existing row with this slot in column 1. The loop does not
                        ' stop at a match, so TxCANID_Current ends on the last matching row.
                        For Tx_index = 0 To TxCANID_Quantity - 1
                            If TxCANIdHexaTEMP = TxCANID_m(Tx_index, 1) Then
                                PGNAlreadySet = True
                                TxCANID_Current = Tx_index
                            End If
                        Next
                    End If

                    If PGNAlreadySet = False Then
                        ' A new slot must be followed by a second index in parentheses, taken from
                        ' the text after the first ')' at j.
                        TxCANIDString = code.Substring(j + 1)
                        TxCANIDString = TxCANIDString.Trim

                        ' The second index is required even though only element (0) is recorded,
                        ' so TxCANFrame(x) alone is rejected.
                        If TxCANIDString.Chars(0) = "("c Then

                            Start1 = InStr(TxCANIDString, ")", CompareMethod.Text)

                            If Start1 = 0 Then
                                MsgBox("TxCANFrame(" & TxCANIdHexaTEMP & ")() is array and you miss second ')' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If

                            TxCANIDNameTEMP = TxCANIDString.Substring(1, Start1 - 2)
                            TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                            If TxCANIDNameTEMP = "" Then
                                MsgBox("TxCANFrame(" & TxCANIdHexaTEMP & ")() is array and you miss the second index ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If
                            ' A quoted second index is rejected; only plain decimal numbers are
                            ' allowed there.
                            If TxCANIDNameTEMP.Chars(0) <> """"c OrElse TxCANIDNameTEMP.Last <> """"c Then

                                Try
                                    TxCANIDHexaTemp3 = Convert.ToInt32(TxCANIDNameTEMP)
                                Catch ex As Exception
                                    TempStringArray = {"The second Index:", TxCANIDNameTEMP, " of array TxCANFrame(", CStr(TxCANIdHexaTEMP), ")() must be integer "}
                                    MsgBox(String.Concat(TempStringArray), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                    SyntaxError = True
                                    Return ""
                                End Try

                                ' The second index must be 0 to 9. Only element (0), the ID,
                                ' affects the table; 1 to 9 are only validated here.
                                If TxCANIDHexaTemp3 > 9 Then
                                    TempStringArray = {"The second Index of array TxCANFrame(", CStr(TxCANIdHexaTEMP), ")(", CStr(TxCANIDHexaTemp3), ") must be <=9 "}
                                    MsgBox(String.Concat(TempStringArray), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                    SyntaxError = True
                                    Return ""
                                End If
                                'TxCANFrame(x)(0)= x
                                If TxCANIDHexaTemp3 = 0 Then

                                    ' The value of TxCANFrame(x)(0) is whatever follows the first
                                    ' '=' after the first index, up to the next ':' or line feed.
                                    TxCANIDString = code.Substring(j + 1)

                                    Start1 = InStr(TxCANIDString, "=", CompareMethod.Text)
                                    If Start1 = 0 Then
                                        MsgBox("TxCANFrame(" & TxCANIdHexaTEMP & ")(0) missing '=' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End If
                                    '--------------------------------TxCANFrame(x)(0) = x:--------------------------------

                                    TxCANIDString = TxCANIDString.Substring(Start1)

                                    ' The value ends at a ':' statement separator when that comes
                                    ' before the next line feed, or when there is no line feed;
                                    ' otherwise it ends at the line feed. Example: "= 1234 :
                                    ' TxCANFrame(3)(1)=8" gives " 1234 ". With neither ':' nor a
                                    ' line feed, the rest of the script is taken.
                                    Start1 = InStr(TxCANIDString, ":", CompareMethod.Text)

                                    If Start1 = 0 Then
                                        Start1 = InStr(TxCANIDString, vbLf, CompareMethod.Text)
                                        If Start1 <> 0 Then
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        End If
                                    Else
                                        If Start1 < InStr(TxCANIDString, vbLf, CompareMethod.Text) OrElse InStr(TxCANIDString, vbLf, CompareMethod.Text) = 0 Then
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        Else
                                            Start1 = InStr(TxCANIDString, vbLf, CompareMethod.Text)
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        End If
                                    End If
                                    Try
                                        ' Only decimal is accepted. Convert.ToInt32 tolerates
                                        ' surrounding spaces and a trailing carriage return, but a
                                        ' hex literal such as 0x444 fails.
                                        TxCANIdDecimalTEMP = Convert.ToInt32(TxCANIDString)
                                    Catch ex As Exception
                                        MsgBox("TxCANFrame(" & TxCANIdHexaTEMP & ")(0)= must be digital", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End Try

                                    ' Appends the row (ID, slot). Example: TxCANFrame(3)(0)= 1234
                                    ' with an empty table gives row 0 = (1234, 3) and a count of
                                    ' 1.
                                    TxCANID_m(TxCANID_Quantity, 0) = TxCANIdDecimalTEMP
                                    TxCANID_m(TxCANID_Quantity, 1) = TxCANIdHexaTEMP
                                    TxCANID_Quantity = TxCANID_Quantity + 1
                                    ' Marks the slot as used for the caller.
                                    TxMap_temp(TxCANIdHexaTEMP) = True
                                End If

                            Else
                                TempStringArray = {"The second Index:", TxCANIDNameTEMP, " of array TxCANFrame(", CStr(TxCANIdHexaTEMP), ")()  cannot be digital String "}
                                MsgBox(String.Concat(TempStringArray), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If
                        Else
                            MsgBox("The second Index of array TxCANFrame(" & TxCANIdHexaTEMP & ")() missing second '(' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                            SyntaxError = True
                            Return ""
                        End If
                    Else
                        '------------------------------------------
                        TxCANIDString = code.Substring(j + 1)
                        ' The slot already has a row: the same second-index checks are repeated,
                        ' and a further (0) assignment replaces the stored ID.
                        TxCANIDString = TxCANIDString.Trim

                        If TxCANIDString.Chars(0) = "("c Then

                            Start1 = InStr(TxCANIDString, ")", CompareMethod.Text)

                            If Start1 = 0 Then
                                MsgBox("TxCANFrame(" & TxCANIdHexaTEMP & ")() is array and you miss second')' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If

                            TxCANIDNameTEMP = TxCANIDString.Substring(1, Start1 - 2)
                            TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                            If TxCANIDNameTEMP = "" Then
                                MsgBox("TxCANFrame(" & TxCANIdHexaTEMP & ")() is array and you miss the second index ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If
                            If TxCANIDNameTEMP.Chars(0) <> """"c OrElse TxCANIDNameTEMP.Last <> """"c Then

                                Try
                                    TxCANIDHexaTemp3 = Convert.ToInt32(TxCANIDNameTEMP)
                                Catch ex As Exception
                                    TempStringArray = {"The second Index: ", TxCANIDNameTEMP, " of array TxCANFrame(", CStr(TxCANIdHexaTEMP), ")() must be integer "}
                                    MsgBox(String.Concat(TempStringArray), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                    SyntaxError = True
                                    Return ""
                                End Try

                                If TxCANIDHexaTemp3 > 9 Then
                                    TempStringArray = {"The second Index of array TxCANFrame(", CStr(TxCANIdHexaTEMP), ")(", CStr(TxCANIDHexaTemp3), ") must be <=9 "}
                                    MsgBox(String.Concat(TempStringArray), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                    SyntaxError = True
                                    Return ""
                                End If
                                'TxCANFrame(x)(0)= X
                                If TxCANIDHexaTemp3 = 0 Then

                                    TxCANIDString = code.Substring(j + 1)

                                    Start1 = InStr(TxCANIDString, "=", CompareMethod.Text)
                                    If Start1 = 0 Then
                                        MsgBox("TxCANFrame(" & TxCANIdHexaTEMP & ")(0) missing '=' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End If

                                    TxCANIDString = TxCANIDString.Substring(Start1)

                                    Start1 = InStr(TxCANIDString, ":", CompareMethod.Text)

                                    If Start1 = 0 Then
                                        Start1 = InStr(TxCANIDString, vbLf, CompareMethod.Text)
                                        If Start1 <> 0 Then
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        End If
                                    Else
                                        If Start1 < InStr(TxCANIDString, vbLf, CompareMethod.Text) OrElse InStr(TxCANIDString, vbLf, CompareMethod.Text) = 0 Then
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        Else
                                            Start1 = InStr(TxCANIDString, vbLf, CompareMethod.Text)
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)

                                        End If


                                    End If

                                    Try
                                        TxCANIdDecimalTEMP = Convert.ToInt32(TxCANIDString)
                                    Catch ex As Exception
                                        MsgBox("TxCANFrame(" & TxCANIdHexaTEMP & ")(0)= must be digital", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End Try

                                    ' The later assignment wins. After TxCANFrame(3)(0)=1234 and
                                    ' then TxCANFrame(3)(0)=1300, the row for slot 3 holds 1300;
                                    ' no new row is added, and the slot was already marked.
                                    TxCANID_m(TxCANID_Current, 0) = TxCANIdDecimalTEMP

                                End If

                            Else
                                TempStringArray = {"The second Index:", TxCANIDNameTEMP, " of array TxCANFrame(", CStr(TxCANIdHexaTEMP), ")()  cannot be digital String "}
                                MsgBox(String.Concat(TempStringArray), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If
                        Else
                            MsgBox("The second Index of array TxCANFrame(" & TxCANIdHexaTEMP & ")() missing second'(' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                            SyntaxError = True
                            Return ""
                        End If
                    End If

                End If
            End If
            ' Resume searching just after this reference's '(', as in the receive pass.
            Start1 = Start2 + 2

        Loop


        ' Second transmit pass for CAN. A quoted CAN ID gets a slot, either one already holding
        ' that ID or the lowest free one, and the quoted ID is replaced by the slot number.
        Start1 = 1

        Do While True

            Start1 = InStr(Start1, code, "TxCANFrame", CompareMethod.Text)

            If Start1 = 0 Then

                Exit Do
            End If
            KeywordStart = Start1 - 1

            If ConFigDevice.Protocol <> 0 Then
                MsgBox("TxCANFrame is only for CAN BUS Protocol, Not for J1939 or CANOpen", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            End If

            TxCANIDString = code.Substring(Start1 - 1 + 10)
            TxCANIDString = TxCANIDString.Trim


            If TxCANIDString.Chars(0) <> "("c Then
                MsgBox("TxCANFrame is array", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            Else 'TxCANFrame(  0x444
                Start2 = InStr(Start1 + 10, code, "(", CompareMethod.Text) - 1
                j = InStr(Start1 + 10, code, ")", CompareMethod.Text) - 1
                Start1 = InStr(TxCANIDString, ")", CompareMethod.Text)

                If Start1 = 0 Then
                    MsgBox("TxCANFrame is array and you miss ')' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If

                TxCANIDNameTEMP = TxCANIDString.Substring(1, Start1 - 2)
                TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                If TxCANIDNameTEMP = "" Then
                    MsgBox("TxCANFrame is array and you miss first index ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If


                ' Only quoted first indices are handled here; numeric ones were dealt with by the
                ' previous loop and are skipped.
                If TxCANIDNameTEMP.Chars(0) = """"c AndAlso TxCANIDNameTEMP.Last = """"c Then
                    TxCANIDNameTEMP = TxCANIDNameTEMP.Substring(1, TxCANIDNameTEMP.Length - 2)
                    TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                    Try
                        If TxCANIDNameTEMP.Length >= 2 Then
                            ' Same rule as for RxCANFrame: a "0x" or "0X" prefix means
                            ' hexadecimal, anything else decimal.
                            If TxCANIDNameTEMP.Substring(0, 2) = "0x" OrElse TxCANIDNameTEMP.Substring(0, 2) = "0X" Then
                                TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP, 16)
                            Else
                                TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                            End If
                        Else
                            TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                        End If
                    Catch ex As Exception
                        MsgBox("First Index: """ & TxCANIDNameTEMP & """ of array TxCANFrame must be integer string ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End Try

                    PGNAlreadySet = False

                    ' An ID already in column 0, from an explicit (0) assignment or an earlier
                    ' quoted reference, reuses the slot of the first row that holds it.
                    If TxCANID_Quantity > 0 Then

                        For Tx_index = 0 To TxCANID_Quantity - 1
                            If Tx_index > 29 Then
                                MsgBox("The quantities for CAN ID of TxCANFrame cannot be over 30 ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If
                            If TxCANIdHexaTEMP = TxCANID_m(Tx_index, 0) Then
                                TxCANIdHexaTEMP = TxCANID_m(Tx_index, 1)
                                PGNAlreadySet = True
                                Exit For
                            End If
                        Next
                        ' The table is full at 30 rows. The check follows the search, so at that
                        ' count the reference is rejected whether or not its ID was found.
                        If TxCANID_Quantity > 29 Then
                            MsgBox("The quantities for CAN ID of TxCANFrame cannot be over 30 ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                            SyntaxError = True
                            Return ""
                        End If
                        ' A new ID goes into the next row. The slot numbers 0 to 29 are then tried
                        ' in order, and the first one not present in column 1 is taken. Example:
                        ' with rows for slots 0 and 3, a new ID gets slot 1.
                        If PGNAlreadySet = False Then
                            TxCANID_m(TxCANID_Quantity, 0) = TxCANIdHexaTEMP
                            For Tx_index2 = 0 To 29
                                IDFree = True
                                If TxCANID_Quantity > 0 Then
                                    For Tx_index = 0 To TxCANID_Quantity - 1
                                        If Tx_index2 = TxCANID_m(Tx_index, 1) Then
                                            IDFree = False
                                            Exit For
                                        End If

                                    Next
                                End If
                                ' A free slot exists here, because at most 29 rows are in use when
                                ' this search runs.
                                If IDFree = True Then
                                    TxCANID_m(TxCANID_Quantity, 1) = Tx_index2
                                    Exit For
                                Else
                                    Continue For
                                End If
                            Next
                            TxCANIdHexaTEMP = TxCANID_m(TxCANID_Quantity, 1)
                            TxCANID_Quantity = TxCANID_Quantity + 1
                        End If
                    Else
                        ' With an empty table, the first quoted ID takes slot 0 directly.
                        TxCANID_m(0, 0) = TxCANIdHexaTEMP
                        TxCANID_m(0, 1) = 0
                        TxCANIdHexaTEMP = 0
                        TxCANID_Quantity = 1
                    End If

                    ' The quoted ID between '(' and ')' is replaced by the slot number, so
                    ' TxCANFrame("0x100")(1) becomes TxCANFrame(0)(1) when slot 0 is assigned.
                    code = code.Substring(0, Start2 + 1) & TxCANIdHexaTEMP.ToString & code.Substring(j)
                    If PGNAlreadySet = False Then
                        ' For a newly assigned slot, a declaration line storing the ID in element
                        ' (0) is placed on its own line before the reference, with the ID written
                        ' in decimal. Example: "0x100" in slot 0 inserts "TxCANFrame(0)(0)=256".
                        TxCANIDString = vbNewLine & "TxCANFrame(" & TxCANIdHexaTEMP.ToString & ")(0)=" & TxCANID_m(TxCANID_Quantity - 1, 0).ToString & vbNewLine
                        code = code.Substring(0, KeywordStart) & TxCANIDString & code.Substring(KeywordStart)
                        ' The insertion moves the '(' right by the inserted length. Shifting
                        ' Start2 keeps the next search starting just after it, so the inserted
                        ' line, which lies before the reference, is not scanned again.
                        Start2 = Start2 + TxCANIDString.Length
                    End If
                    ' Marks the slot, whether it was newly assigned or reused.
                    TxMap_temp(TxCANIdHexaTEMP) = True
                End If
            End If
            Start1 = Start2 + 2

        Loop

        ' Receive pass for J1939 (protocol 1). A quoted PGN is replaced by a number derived from
        ' its position in the configured receive list.
        Start1 = 1

        Do While True

            i = False
            Start1 = InStr(Start1, code, "RxJ1939", CompareMethod.Text)

            If Start1 = 0 Then

                Exit Do
            End If

            If ConFigDevice.Protocol <> 1 Then
                MsgBox("RxJ1939 is only for J1939, Not for CAN Bus or CANOpen", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            End If
            '-------------------------------
            TxCANIDString = code.Substring(Start1 - 1 + 7)

            ' RxJ1939 is 7 characters long, so the index text starts right after it.
            TxCANIDString = TxCANIDString.Trim

            If TxCANIDString.Chars(0) <> "("c Then
                MsgBox("RxJ1939 is array", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            Else 'RxJ1939(  0x444
                Start2 = InStr(Start1 + 7, code, "(", CompareMethod.Text) - 1
                j = InStr(Start1 + 7, code, ")", CompareMethod.Text) - 1

                Start1 = InStr(TxCANIDString, ")", CompareMethod.Text)

                If Start1 = 0 Then
                    MsgBox("RxJ1939 is array and you miss ')' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If

                TxCANIDNameTEMP = TxCANIDString.Substring(1, Start1 - 2)
                TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                If TxCANIDNameTEMP = "" Then
                    MsgBox("RxJ1939 is array and you miss first index ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If
                ' A quoted PGN may carry suffix letters; the unquoted branch below treats the
                ' index as a ready-made number.
                If TxCANIDNameTEMP.Chars(0) = """"c AndAlso TxCANIDNameTEMP.Last = """"c Then
                    TxCANIDNameTEMP = TxCANIDNameTEMP.Substring(1, TxCANIDNameTEMP.Length - 2)
                    TxCANIDNameTEMP = TxCANIDNameTEMP.Trim
                    Dim IsMultiple As Boolean = False
                    Dim bRxtemp As Boolean = False
                    ' Optional suffix letters are stripped before parsing: 'g' sets IsMultiple and
                    ' 'n' sets bRxtemp. They may come in either order, and each is taken at most
                    ' once. Example: "0xEA00gn" leaves "0xEA00" with both flags set.
                    If TxCANIDNameTEMP.Last = "g"c OrElse TxCANIDNameTEMP.Last = "G"c Then
                        IsMultiple = True
                        TxCANIDNameTEMP = TxCANIDNameTEMP.Substring(0, TxCANIDNameTEMP.Length - 1)
                        If TxCANIDNameTEMP.Last = "n"c OrElse TxCANIDNameTEMP.Last = "N"c Then
                            bRxtemp = True
                            TxCANIDNameTEMP = TxCANIDNameTEMP.Substring(0, TxCANIDNameTEMP.Length - 1)
                        End If
                    ElseIf TxCANIDNameTEMP.Last = "n"c OrElse TxCANIDNameTEMP.Last = "N"c Then
                        bRxtemp = True
                        TxCANIDNameTEMP = TxCANIDNameTEMP.Substring(0, TxCANIDNameTEMP.Length - 1)
                        If TxCANIDNameTEMP.Last = "g"c OrElse TxCANIDNameTEMP.Last = "G"c Then
                            IsMultiple = True
                            TxCANIDNameTEMP = TxCANIDNameTEMP.Substring(0, TxCANIDNameTEMP.Length - 1)
                        End If
                    End If

                    '-------------RxJ1939 is "String" PGN
                    Try
                        If TxCANIDNameTEMP.Length >= 2 Then
                            If TxCANIDNameTEMP.Substring(0, 2) = "0x" OrElse TxCANIDNameTEMP.Substring(0, 2) = "0X" Then
                                TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP, 16)
                            Else
                                TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                            End If
                        Else
                            TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                        End If
                    Catch ex As Exception
                        MsgBox("First Index: """ & TxCANIDNameTEMP & """ of array RxJ1939 must be PGN string ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End Try


                    ' PGNs are limited to 17 bits, 0 to 0x1FFFF.
                    If TxCANIdHexaTEMP > &H1FFFF Then
                        MsgBox("RxJ1939(""" & TxCANIDNameTEMP & """) PGN number cannot be bigger than 0x1FFFF or 131071 ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End If

                    ' When the PF byte (bits 8 to 15) is below 240, the low byte must be zero,
                    ' because in those PGNs it holds a destination address rather than part of the
                    ' number. Example: 0xEA01 is rejected and 0xFEF1 is accepted.
                    If ((TxCANIdHexaTEMP And &HFF00) < &HF000) AndAlso ((TxCANIdHexaTEMP And &HFF) <> 0) Then
                        MsgBox("RxJ1939 (""" & TxCANIDNameTEMP & """) PGN number with PF<240 must be in multiples of 256", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""

                    End If
                    i = False
                    'RxCANID4J1939
                    For Rx_index As Integer = 0 To 9
                        ' Each configured receive entry is shifted right 8 bits and masked with
                        ' &H1FF00, which keeps bits 8 to 16 of the shifted value and clears its
                        ' low byte, before it is compared with the PGN. Example: an entry of
                        ' &H18EA0000 gives &HEA00 and matches "0xEA00". Only the first 10 entries
                        ' are searched.
                        If TxCANIdHexaTEMP = ((ConFigDevice.RxCANID4J1939(DeviceNo, Rx_index) >> 8) And &H1FF00UL) Then
                            i = True
                            ' Entry 0 maps to 0 with the 'n' suffix and to 1 otherwise. A later
                            ' entry k maps to k with the 'g' suffix and to k + 1 otherwise.
                            ' Example: a match at entry 3 turns "0xEA00" into 4 and "0xEA00g" into
                            ' 3.
                            If Rx_index = 0 Then
                                If bRxtemp Then
                                    TxCANIdHexaTEMP = 0
                                    Exit For
                                Else
                                    TxCANIdHexaTEMP = 1
                                    Exit For
                                End If


                            Else
                                If IsMultiple Then
                                    TxCANIdHexaTEMP = Rx_index
                                Else
                                    TxCANIdHexaTEMP = Rx_index + 1
                                End If
                                Exit For
                            End If

                        End If
                    Next
                    ' A PGN that matches none of the first 10 configured entries is an error.
                    If i = False Then
                        MsgBox("PGN number: """ & TxCANIDNameTEMP & """ of RxJ1939 does not belong to configureed received J1939 PGN ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End If

                    ' The quoted PGN is replaced by the computed number, keeping the '(' and
                    ' everything from ')' on.
                    code = code.Substring(0, Start2 + 1) & TxCANIdHexaTEMP.ToString & code.Substring(j)

                Else
                    '-------------RxJ1939 is DECIMAL 0..9
                    Try
                        ' An unquoted index must be decimal 0 to 9 and is left in the script
                        ' unchanged.
                        TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                    Catch ex As Exception
                        MsgBox("First Index: " & TxCANIDNameTEMP & " of array RxJ1939 must be integer ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End Try

                    If TxCANIdHexaTEMP > 9 Then
                        MsgBox("First Index: " & TxCANIDNameTEMP & " of array RxJ1939 is too big, It must be <=9", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End If
                End If
            End If
            Start1 = Start2 + 2
        Loop
        '----------------------------------
        If ConFigDevice.Protocol = 1 Then
            ' For J1939 the row count restarts at zero, and the table is rebuilt from
            ' configuration: each configured PGN gets the row (PGN, index), so a TxJ1939 slot is
            ' that PGN's position in the configured list. The same loop fills the shared TxJ1939_g
            ' entry at that position with the PGN, the priority, and the DLC with bit &H80 set in
            ' element 3.
            TxCANID_Quantity = 0
            For Rx_index As Integer = 0 To ConFigDevice.PGNQty(DeviceNo) - 1
                TxJ1939_g(DeviceNo)(Rx_index)(0) = CUShort(ConFigDevice.PGN(DeviceNo, Rx_index))
                TxJ1939_g(DeviceNo)(Rx_index)(1) = ConFigDevice.PGNPrio(DeviceNo, Rx_index)
                TxJ1939_g(DeviceNo)(Rx_index)(3) = CUShort(ConFigDevice.PGNDLC(DeviceNo, Rx_index) Or &H80)
                TxCANID_m(TxCANID_Quantity, 0) = CInt(ConFigDevice.PGN(DeviceNo, Rx_index))
                TxCANID_m(TxCANID_Quantity, 1) = Rx_index
                TxCANID_Quantity = TxCANID_Quantity + 1
            Next
        End If
        ' Transmit pass for J1939. A quoted PGN must already be in the table built above and is
        ' replaced by its slot. Unquoted first indices are passed through without checks and
        ' without marking TxMap_temp.
        Start1 = 1

        Do While True

            Start1 = InStr(Start1, code, "TxJ1939", CompareMethod.Text)

            If Start1 = 0 Then

                Exit Do
            End If

            KeywordStart = Start1 - 1

            If ConFigDevice.Protocol <> 1 Then
                MsgBox("TxJ1939 is only for J1939 Protocol, Not for CAN Bus or CANOpen", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            End If
            '-------------------------------
            TxCANIDString = code.Substring(Start1 - 1 + 7)

            TxCANIDString = TxCANIDString.Trim

            If TxCANIDString.Chars(0) <> "("c Then
                MsgBox("TxJ1939 is array", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            Else
                Start2 = InStr(Start1 + 7, code, "(", CompareMethod.Text) - 1
                j = InStr(Start1 + 7, code, ")", CompareMethod.Text) - 1

                Start1 = InStr(TxCANIDString, ")", CompareMethod.Text)

                If Start1 = 0 Then
                    MsgBox("TxJ1939 is array and you miss ')' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If

                TxCANIDNameTEMP = TxCANIDString.Substring(1, Start1 - 2)
                TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                If TxCANIDNameTEMP = "" Then
                    MsgBox("TxJ1939 is array and you miss first index ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If
                If TxCANIDNameTEMP.Chars(0) = """"c AndAlso TxCANIDNameTEMP.Last = """"c Then
                    TxCANIDNameTEMP = TxCANIDNameTEMP.Substring(1, TxCANIDNameTEMP.Length - 2)
                    TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                    '-------------TxJ1939 is "String" PGN
                    Try
                        If TxCANIDNameTEMP.Length >= 2 Then
                            If TxCANIDNameTEMP.Substring(0, 2) = "0x" OrElse TxCANIDNameTEMP.Substring(0, 2) = "0X" Then
                                TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP, 16)
                            Else
                                TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                            End If
                        Else
                            TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                        End If
                    Catch ex As Exception
                        MsgBox("First Index PGN: " & TxCANIDNameTEMP & " of array TxJ1939 must be integer string ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End Try

                    ' Transmit PGNs must fit in 16 bits (below 65536), a tighter bound than the
                    ' 0x1FFFF accepted for RxJ1939.
                    If TxCANIdHexaTEMP > &HFFFF Then
                        MsgBox("TxJ1939(""" & TxCANIDNameTEMP & """) PGN, must be <65536", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End If

                    ' Same PF rule as in the receive pass, written as a shift: below 240 the low
                    ' byte must be zero. Example: 0xEF05 is rejected and 0xF005 is accepted.
                    If ((TxCANIdHexaTEMP >> 8) < 240) AndAlso ((TxCANIdHexaTEMP And &HFF) <> 0) Then
                        MsgBox("TxJ1939(""" & TxCANIDNameTEMP & """) PGN, must be in multiples of 256 when PF<240", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End If
                    PGNAlreadySet = False


                    If TxCANID_Quantity > 0 Then
                        For Tx_index = 0 To TxCANID_Quantity - 1
                            If Tx_index > 29 Then
                                MsgBox("The quantities for CAN ID of TxJ1939 cannot be over 29 ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If

                            ' A match takes the slot from column 1, which for configured PGNs is
                            ' their configuration index.
                            If TxCANIdHexaTEMP = TxCANID_m(Tx_index, 0) Then
                                TxCANIdHexaTEMP = TxCANID_m(Tx_index, 1)
                                PGNAlreadySet = True
                                Exit For
                            End If
                        Next
                        ' At 30 rows this rejects the reference whether or not the PGN was found,
                        ' as in the CAN pass.
                        If TxCANID_Quantity > 29 Then
                            MsgBox("The quantities for CAN ID of TxJ1939 cannot be over 29 ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                            SyntaxError = True
                            Return ""
                        End If
                        ' A PGN that is not configured is an error, so when the table is not empty
                        ' the insertion below never runs.
                        If PGNAlreadySet = False Then
                            MsgBox("This PGN does not support or the quantities of TxJ1939 cannot be over 29  ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                            SyntaxError = True
                            Return ""

                        End If
                    Else
                        ' Reached only when no PGN is configured: the PGN is stored as row 0 in
                        ' slot 0, and a declaration line is inserted before the reference.
                        TxCANID_m(0, 0) = TxCANIdHexaTEMP
                        TxCANID_m(0, 1) = 0
                        TxCANIdHexaTEMP = 0
                        TxCANID_Quantity = 1
                    End If

                    ' Replaces the quoted PGN with the slot number. For example,
                    ' TxJ1939("0xFEF1")(2) becomes TxJ1939(5)(2) when that PGN is sixth in the
                    ' configured list.
                    code = code.Substring(0, Start2 + 1) & TxCANIdHexaTEMP.ToString & code.Substring(j)
                    If PGNAlreadySet = False Then
                        ' This declaration line is written only in the empty-table case; it holds
                        ' the PGN in decimal as element (0) of slot 0, and Start2 is shifted past
                        ' it as in the CAN pass.
                        TxCANIDString = vbNewLine & "TxJ1939(" & TxCANIdHexaTEMP.ToString & ")(0)=" & TxCANID_m(TxCANID_Quantity - 1, 0).ToString & vbNewLine
                        code = code.Substring(0, KeywordStart) & TxCANIDString & code.Substring(KeywordStart)
                        Start2 = Start2 + TxCANIDString.Length
                    End If
                    ' Marks the slot. For J1939 this is the configuration index, so TxMap_temp
                    ' must cover every configured PGN position.
                    TxMap_temp(TxCANIdHexaTEMP) = True
                End If
            End If
            Start1 = Start2 + 2

        Loop

        ' Receive pass for CANopen (protocol 2). Quoted object names are replaced by fixed
        ' indices, and unquoted indices are range checked.
        Start1 = 1

        Do While True

            i = False
            Start1 = InStr(Start1, code, "RxCANOpen", CompareMethod.Text)

            If Start1 = 0 Then

                Exit Do
            End If

            If ConFigDevice.Protocol <> 2 Then
                MsgBox("RxCANOpen is only for CANOpen protocol, Not for CAN Bus or J1939", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            End If

            'RxCANOpen(4)
            'RxCANOpen("RSDO")
            'RxCANOpen("Timestamp")
            'RxCANOpen("Sync")
            'RxCANOpen("NMT")
            'RxCANOpen("RPDO1")
            TxCANIDString = code.Substring(Start1 - 1 + 9)

            TxCANIDString = TxCANIDString.Trim

            If TxCANIDString.Chars(0) <> "("c Then
                MsgBox("RxCANOpen is array", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            Else
                Start2 = InStr(Start1 + 9, code, "(", CompareMethod.Text) - 1
                j = InStr(Start1 + 9, code, ")", CompareMethod.Text) - 1

                Start1 = InStr(TxCANIDString, ")", CompareMethod.Text)

                If Start1 = 0 Then
                    MsgBox("RxCANOpen is array and you miss ')' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If

                TxCANIDNameTEMP = TxCANIDString.Substring(1, Start1 - 2)
                TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                If TxCANIDNameTEMP = "" Then
                    MsgBox("RxCANOpen is array and you miss first index ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If
                If TxCANIDNameTEMP.Chars(0) = """"c AndAlso TxCANIDNameTEMP.Last = """"c Then
                    TxCANIDNameTEMP = TxCANIDNameTEMP.Substring(1, TxCANIDNameTEMP.Length - 2)
                    TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                    ' Names are compared ignoring case and map to fixed indices: RSDO 0, Timestamp
                    ' 1, Sync 2, NMT 3.
                    If TxCANIDNameTEMP.Equals("RSDO", StringComparison.OrdinalIgnoreCase) Then
                        code = code.Substring(0, Start2 + 1) & "0" & code.Substring(j)
                    ElseIf TxCANIDNameTEMP.Equals("Timestamp", StringComparison.OrdinalIgnoreCase) Then
                        code = code.Substring(0, Start2 + 1) & "1" & code.Substring(j)
                    ElseIf TxCANIDNameTEMP.Equals("Sync", StringComparison.OrdinalIgnoreCase) Then
                        code = code.Substring(0, Start2 + 1) & "2" & code.Substring(j)
                    ElseIf TxCANIDNameTEMP.Equals("NMT", StringComparison.OrdinalIgnoreCase) Then
                        code = code.Substring(0, Start2 + 1) & "3" & code.Substring(j)
                    ElseIf TxCANIDNameTEMP.StartsWith("RPDO", StringComparison.OrdinalIgnoreCase) Then
                        Try
                            TxCANIdDecimalTEMP1 = Convert.ToInt32(TxCANIDNameTEMP.Substring(4))
                        Catch ex As Exception
                            MsgBox("First Index RPDOx: """ & TxCANIDNameTEMP & """ of array RxCANOpen must be RPDO1 to RPDO" & CStr(ConFigDevice.RPDOQty(DeviceNo)), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                            SyntaxError = True
                            Return ""
                        End Try
                        If TxCANIdDecimalTEMP1 <= 0 OrElse TxCANIdDecimalTEMP1 > ConFigDevice.RPDOQty(DeviceNo) Then
                            MsgBox("First Index RPDOx: """ & TxCANIDNameTEMP & """ of array RxCANOpen must be RPDO1 to RPDO" & CStr(ConFigDevice.RPDOQty(DeviceNo)), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                            SyntaxError = True
                            Return ""
                        End If

                        ' RPDOn becomes n + 3, following the four fixed names, and n must run from
                        ' 1 to RPDOQty. RPDO1 becomes 4, and with an RPDOQty of 4, RPDO4 becomes
                        ' 7.
                        code = code.Substring(0, Start2 + 1) & (TxCANIdDecimalTEMP1 + 3) & code.Substring(j)
                    Else
                        ' Any other quoted name is an error.
                        MsgBox("First Index String: """ & TxCANIDNameTEMP & """ of array RxCANOpen is invalid ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End If
                Else
                    Try
                        TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                    Catch ex As Exception
                        MsgBox("First Index: " & TxCANIDNameTEMP & " of array RxCANOpen must be integer ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End Try
                    ' Valid unquoted indices run from 0 to 3 + RPDOQty. With two configured RPDOs
                    ' the bound is 6, so 5 is accepted and 6 is rejected.
                    If TxCANIdHexaTEMP >= (4 + ConFigDevice.RPDOQty(DeviceNo)) Then
                        MsgBox("First Index: " & TxCANIDNameTEMP & " of array RxCANOpen is too big, It must be <" & CStr(4 + ConFigDevice.RPDOQty(DeviceNo)), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End If

                End If
            End If
            Start1 = Start2 + 2

        Loop

        ' First transmit pass for CANopen. Numeric first indices give explicit slots, with (0)
        ' setting a function code and (1) an address, and the two are merged into one ID per slot
        ' in TxCANID_m. Like the CAN passes, it runs before the named pass so that explicit slots
        ' are reserved first. TxCANID_Quantity is not reset here and keeps its value from the
        ' earlier passes.
        Start1 = 1

        Do While True

            Start1 = InStr(Start1, code, "TxCANOpen", CompareMethod.Text)

            If Start1 = 0 Then

                Exit Do
            End If
            KeywordStart = Start1 - 1

            If ConFigDevice.Protocol <> 2 Then
                MsgBox("TxCANOpen is only for CANOpen Protocol, Not for CAN bus or J1939", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            End If

            TxCANIDString = code.Substring(Start1 - 1 + 9)
            TxCANIDString = TxCANIDString.Trim


            If TxCANIDString.Chars(0) <> "("c Then
                MsgBox("TxCANOpen is array", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            Else
                Start2 = InStr(Start1 + 9, code, "(", CompareMethod.Text) - 1
                j = InStr(Start1 + 9, code, ")", CompareMethod.Text) - 1

                Start1 = InStr(TxCANIDString, ")", CompareMethod.Text)

                If Start1 = 0 Then
                    MsgBox("TxCANOpen is array and you miss ')' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If

                TxCANIDNameTEMP = TxCANIDString.Substring(1, Start1 - 2)
                TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                If TxCANIDNameTEMP = "" Then
                    MsgBox("TxCANOpen is array and you miss first index ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If
                ' An unquoted first index is a slot number. Quoted names are skipped here and
                ' handled by the next loop.
                If TxCANIDNameTEMP.Chars(0) <> """"c OrElse TxCANIDNameTEMP.Last <> """"c Then

                    Try
                        TxCANIdHexaTEMP = Convert.ToInt32(TxCANIDNameTEMP)
                    Catch ex As Exception
                        MsgBox("First Index of array TxCANOpen must be integer ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End Try
                    ' Slots are limited to 0 to 29, matching the table size.
                    If TxCANIdHexaTEMP > 29 Then
                        MsgBox("First Index of array TxCANOpen " & TxCANIDNameTEMP & " cannot be bigger than 29", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End If
                    PGNAlreadySet = False
                    If TxCANID_Quantity > 0 Then

                        ' Finds the row already holding this slot. Without Exit For, the last
                        ' match stays in Tx_index2, which the merge branch below updates.
                        For Tx_index = 0 To TxCANID_Quantity - 1
                            If TxCANIdHexaTEMP = TxCANID_m(Tx_index, 1) Then
                                PGNAlreadySet = True
                                Tx_index2 = Tx_index
                            End If
                        Next
                    End If

                    If PGNAlreadySet = False Then
                        TxCANIDString = code.Substring((j + 1))
                        TxCANIDString = TxCANIDString.Trim

                        If TxCANIDString.Chars(0) = "("c Then

                            Start1 = InStr(TxCANIDString, ")", CompareMethod.Text)

                            If Start1 = 0 Then
                                MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")() is array and you miss the second ')' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If

                            TxCANIDNameTEMP = TxCANIDString.Substring(1, Start1 - 2)
                            TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                            If TxCANIDNameTEMP = "" Then
                                MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")() is array and you miss the second index ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If
                            If TxCANIDNameTEMP.Chars(0) <> """"c OrElse TxCANIDNameTEMP.Last <> """"c Then

                                Try
                                    TxCANIDHexaTemp3 = Convert.ToInt32(TxCANIDNameTEMP)
                                Catch ex As Exception
                                    MsgBox("The second Index of array TxCANOpen(" & TxCANIdHexaTEMP & ")() must be integer ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                    SyntaxError = True
                                    Return ""
                                End Try

                                ' The second index may be 0 to 10, but only 0 (function code) and
                                ' 1 (address) change the table; the others are only validated.
                                If TxCANIDHexaTemp3 > 10 Then
                                    TempStringArray = {"The second Index of array TxCANOpen(", CStr(TxCANIdHexaTEMP), ")(", CStr(TxCANIDHexaTemp3), ") must be <=10 "}
                                    MsgBox(String.Concat(TempStringArray), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                    SyntaxError = True
                                    Return ""
                                End If

                                ' (0) assigns the function code, read the same way as for
                                ' TxCANFrame: after the first '=' up to ':' or a line feed.
                                If TxCANIDHexaTemp3 = 0 Then

                                    TxCANIDString = code.Substring(j + 1)

                                    Start1 = InStr(TxCANIDString, "=", CompareMethod.Text)
                                    If Start1 = 0 Then
                                        MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")(0) missing '=' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End If
                                    '--------------------------------TxCANOpen(x)(0) = x:--------------------------------

                                    TxCANIDString = TxCANIDString.Substring(Start1)

                                    Start1 = InStr(TxCANIDString, ":", CompareMethod.Text)

                                    If Start1 = 0 Then
                                        Start1 = InStr(TxCANIDString, vbLf, CompareMethod.Text)
                                        If Start1 <> 0 Then
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        End If
                                    Else
                                        If Start1 < InStr(TxCANIDString, vbLf, CompareMethod.Text) OrElse InStr(TxCANIDString, vbLf, CompareMethod.Text) = 0 Then
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        Else
                                            Start1 = InStr(TxCANIDString, vbLf, CompareMethod.Text)
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        End If
                                    End If

                                    Try
                                        TxCANIdDecimalTEMP1 = Convert.ToInt32(TxCANIDString)
                                    Catch ex As Exception
                                        MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")(0)= must be digital Function Code", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End Try

                                    ' Function codes run from 0 to 15 and are shifted left 7 bits,
                                    ' filling bits 7 to 10 of the ID. Example: 3 becomes 384
                                    ' (&H180).
                                    If TxCANIdDecimalTEMP1 > 15 Then
                                        MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")(0)= decimal digital Function Code, must be <=15", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End If

                                    TxCANIdDecimalTEMP1 = TxCANIdDecimalTEMP1 << 7
                                    ' The first assignment seen for a slot creates its row. If it
                                    ' sets the function code, the address bits stay zero until a
                                    ' later (1) assignment merges them in.
                                    TxCANID_m(TxCANID_Quantity, 0) = TxCANIdDecimalTEMP1
                                    TxCANID_m(TxCANID_Quantity, 1) = TxCANIdHexaTEMP
                                    TxCANID_Quantity = TxCANID_Quantity + 1
                                    TxMap_temp(TxCANIdHexaTEMP) = True
                                End If
                                ' (1) assigns the address and is parsed the same way as (0).
                                If TxCANIDHexaTemp3 = 1 Then
                                    TxCANIDString = code.Substring(j + 1)

                                    Start1 = InStr(TxCANIDString, "=", CompareMethod.Text)
                                    If Start1 = 0 Then
                                        MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")(1) missing '=' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End If
                                    '--------------------------------TxCANOpen(x)(1) = x:--------------------------------

                                    TxCANIDString = TxCANIDString.Substring(Start1)

                                    Start1 = InStr(TxCANIDString, ":", CompareMethod.Text)

                                    If Start1 = 0 Then
                                        Start1 = InStr(TxCANIDString, vbLf, CompareMethod.Text)
                                        If Start1 <> 0 Then
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        End If
                                    Else
                                        If Start1 < InStr(TxCANIDString, vbLf, CompareMethod.Text) OrElse InStr(TxCANIDString, vbLf, CompareMethod.Text) = 0 Then
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        Else
                                            Start1 = InStr(TxCANIDString, vbLf, CompareMethod.Text)
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        End If
                                    End If

                                    Try
                                        TxCANIdDecimalTEMP2 = Convert.ToInt32(TxCANIDString)
                                    Catch ex As Exception
                                        MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")(1)= must be digital source address", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End Try

                                    ' Addresses must be at least 1 and no greater than
                                    ' PRE_OPERATION_CANOPEN, the same constant later used to
                                    ' select the address bits.
                                    If TxCANIdDecimalTEMP2 > PRE_OPERATION_CANOPEN OrElse TxCANIdDecimalTEMP2 = 0 Then
                                        MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")(1)= decimal digital source address, must be 1 to 127", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End If

                                    ' When the address comes first, the row holds only the
                                    ' address; a later (0) assignment adds the function code bits.
                                    TxCANID_m(TxCANID_Quantity, 0) = TxCANIdDecimalTEMP2
                                    TxCANID_m(TxCANID_Quantity, 1) = TxCANIdHexaTEMP
                                    TxCANID_Quantity = TxCANID_Quantity + 1
                                    TxMap_temp(TxCANIdHexaTEMP) = True
                                End If

                            Else
                                MsgBox("The second Index of array TxCANOpen(" & TxCANIdHexaTEMP & ")() cannot be digital String ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If
                        Else
                            MsgBox("The second Index of array TxCANOpen(" & TxCANIdHexaTEMP & ")() missing '(' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                            SyntaxError = True
                            Return ""
                        End If
                    Else
                        '-----------------------------------------------------------------
                        TxCANIDString = code.Substring((j + 1))
                        ' The slot already has a row, so (0) and (1) assignments are merged into
                        ' the ID at row Tx_index2 instead of adding rows.
                        TxCANIDString = TxCANIDString.Trim

                        If TxCANIDString.Chars(0) = "("c Then

                            Start1 = InStr(TxCANIDString, ")", CompareMethod.Text)

                            If Start1 = 0 Then
                                MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")() is array and you miss the second ')' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If

                            TxCANIDNameTEMP = TxCANIDString.Substring(1, Start1 - 2)
                            TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                            If TxCANIDNameTEMP = "" Then
                                MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")() is array and you miss the second index ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If
                            If TxCANIDNameTEMP.Chars(0) <> """"c OrElse TxCANIDNameTEMP.Last <> """"c Then

                                Try
                                    TxCANIDHexaTemp3 = Convert.ToInt32(TxCANIDNameTEMP)
                                Catch ex As Exception
                                    MsgBox("The second Index of array TxCANOpen(" & TxCANIdHexaTEMP & ")() must be integer ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                    SyntaxError = True
                                    Return ""
                                End Try

                                If TxCANIDHexaTemp3 > 10 Then
                                    TempStringArray = {"The second Index of array TxCANOpen(", CStr(TxCANIdHexaTEMP), ")(", CStr(TxCANIDHexaTemp3), ") must be <=10 "}
                                    MsgBox(String.Concat(TempStringArray), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                    SyntaxError = True
                                    Return ""
                                End If
                                If TxCANIDHexaTemp3 = 0 Then

                                    TxCANIDString = code.Substring(j + 1)

                                    Start1 = InStr(TxCANIDString, "=", CompareMethod.Text)
                                    If Start1 = 0 Then
                                        MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")(0) missing '=' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End If
                                    '--------------------------------TxCANOpen(x)(0) = x:--------------------------------

                                    TxCANIDString = TxCANIDString.Substring(Start1)

                                    Start1 = InStr(TxCANIDString, ":", CompareMethod.Text)

                                    If Start1 = 0 Then
                                        Start1 = InStr(TxCANIDString, vbLf, CompareMethod.Text)
                                        If Start1 <> 0 Then
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        End If
                                    Else
                                        If Start1 < InStr(TxCANIDString, vbLf, CompareMethod.Text) OrElse InStr(TxCANIDString, vbLf, CompareMethod.Text) = 0 Then
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        Else
                                            Start1 = InStr(TxCANIDString, vbLf, CompareMethod.Text)
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        End If
                                    End If

                                    Try
                                        TxCANIdDecimalTEMP1 = Convert.ToInt32(TxCANIDString)
                                    Catch ex As Exception
                                        MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")(0)= must be digital", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End Try

                                    If TxCANIdDecimalTEMP1 > 15 Then
                                        MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")(0)= decimal Function Code, must be <16", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End If

                                    TxCANIdDecimalTEMP1 = TxCANIdDecimalTEMP1 << 7
                                    ' Keeps the bits selected by PRE_OPERATION_CANOPEN, which hold
                                    ' the address, and replaces the function code bits with the
                                    ' new shifted code.
                                    TxCANID_m(Tx_index2, 0) = (TxCANID_m(Tx_index2, 0) And PRE_OPERATION_CANOPEN) Or TxCANIdDecimalTEMP1
                                End If

                                If TxCANIDHexaTemp3 = 1 Then
                                    TxCANIDString = code.Substring(j + 1)

                                    Start1 = InStr(TxCANIDString, "=", CompareMethod.Text)
                                    If Start1 = 0 Then
                                        MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")(1) missing '=' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End If
                                    '--------------------------------TxCANOpen(x)(1) = x:--------------------------------

                                    TxCANIDString = TxCANIDString.Substring(Start1)

                                    Start1 = InStr(TxCANIDString, ":", CompareMethod.Text)

                                    If Start1 = 0 Then
                                        Start1 = InStr(TxCANIDString, vbLf, CompareMethod.Text)
                                        If Start1 <> 0 Then
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        End If
                                    Else
                                        If Start1 < InStr(TxCANIDString, vbLf, CompareMethod.Text) OrElse InStr(TxCANIDString, vbLf, CompareMethod.Text) = 0 Then
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        Else
                                            Start1 = InStr(TxCANIDString, vbLf, CompareMethod.Text)
                                            TxCANIDString = TxCANIDString.Substring(0, Start1 - 1)
                                        End If
                                    End If

                                    Try
                                        TxCANIdDecimalTEMP2 = Convert.ToInt32(TxCANIDString)
                                    Catch ex As Exception
                                        MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")(1)= must be digital source address", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End Try

                                    If TxCANIdDecimalTEMP2 > PRE_OPERATION_CANOPEN OrElse TxCANIdDecimalTEMP2 = 0 Then
                                        MsgBox("TxCANOpen(" & TxCANIdHexaTEMP & ")(1)= decimal digital source address, must be 1 to 127", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                        SyntaxError = True
                                        Return ""
                                    End If

                                    ' Keeps the function code bits (&H780, bits 7 to 10) and
                                    ' replaces the address. Example: a row holding 384 (&H180)
                                    ' followed by TxCANOpen(2)(1)=5 gives 389 (&H185).
                                    TxCANID_m(Tx_index2, 0) = (TxCANID_m(Tx_index2, 0) And &H780) Or (TxCANIdDecimalTEMP2)

                                End If
                            Else
                                MsgBox("The second Index of array TxCANOpen(" & TxCANIdHexaTEMP & ")() cannot be digital String ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If
                        Else
                            MsgBox("The second Index of array TxCANOpen(" & TxCANIdHexaTEMP & ")() missing '(' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                            SyntaxError = True
                            Return ""
                        End If

                    End If

                End If
            End If
            ' Resume after this reference's '('.
            Start1 = Start2 + 2

        Loop


        ' Second transmit pass for CANopen. Quoted names are turned into IDs and given a slot as
        ' in the CAN pass, then replaced by the slot number, with declaration lines inserted for
        ' new slots.
        Start1 = 1

        Do While True

            Start1 = InStr(Start1, code, "TxCANOpen", CompareMethod.Text)

            If Start1 = 0 Then

                Exit Do
            End If
            KeywordStart = Start1 - 1

            If ConFigDevice.Protocol <> 2 Then
                MsgBox("TxCANOpen is only for CANOpn Protocol, Not for CAN Bus or J1939", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            End If
            TxCANIDString = code.Substring(Start1 - 1 + 9)
            TxCANIDString = TxCANIDString.Trim


            If TxCANIDString.Chars(0) <> "("c Then
                MsgBox("TxCANOpen is array", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                SyntaxError = True
                Return ""
            Else
                Start2 = InStr(Start1 + 9, code, "(", CompareMethod.Text) - 1
                j = InStr(Start1 + 9, code, ")", CompareMethod.Text) - 1

                Start1 = InStr(TxCANIDString, ")", CompareMethod.Text)

                If Start1 = 0 Then
                    MsgBox("TxCANOpen is array and you miss ')' ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If

                TxCANIDNameTEMP = TxCANIDString.Substring(1, Start1 - 2)
                TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                If TxCANIDNameTEMP = "" Then
                    MsgBox("TxCANOpen is array and you miss first index ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                    SyntaxError = True
                    Return ""
                End If


                ' Only quoted names are handled here; numeric first indices were processed by the
                ' previous loop.
                If TxCANIDNameTEMP.Chars(0) = """"c AndAlso TxCANIDNameTEMP.Last = """"c Then
                    TxCANIDNameTEMP = TxCANIDNameTEMP.Substring(1, TxCANIDNameTEMP.Length - 2)
                    TxCANIDNameTEMP = TxCANIDNameTEMP.Trim

                    ' Emergency, TSDO and HeartBeat use the standard CANopen bases &H80, &H580 and
                    ' &H700 plus the device's NodeID. Example: NodeID 5 gives 133 for Emergency
                    ' and 1797 (&H705) for HeartBeat.
                    If TxCANIDNameTEMP.Equals("Emergency", StringComparison.OrdinalIgnoreCase) Then
                        TxCANIdHexaTEMP = &H80 + ConFigDevice.NodeID(DeviceNo)
                    ElseIf TxCANIDNameTEMP.Equals("TSDO", StringComparison.OrdinalIgnoreCase) Then
                        TxCANIdHexaTEMP = &H580 + ConFigDevice.NodeID(DeviceNo)
                    ElseIf TxCANIDNameTEMP.Equals("HeartBeat", StringComparison.OrdinalIgnoreCase) Then
                        TxCANIdHexaTEMP = &H700 + ConFigDevice.NodeID(DeviceNo)
                    ElseIf TxCANIDNameTEMP.StartsWith("TPDO", StringComparison.OrdinalIgnoreCase) Then
                        Try
                            TxCANIdHexaTEMP2 = Convert.ToInt32(TxCANIDNameTEMP.Substring(4))
                        Catch ex As Exception
                            MsgBox("First Index TPDOx: """ & TxCANIDNameTEMP & """ of array TxCANOpen must be TPDO1 to TPDO" & CStr(ConFigDevice.TPDOQty(DeviceNo)), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                            SyntaxError = True
                            Return ""
                        End Try
                        If TxCANIdHexaTEMP2 <= 0 OrElse TxCANIdHexaTEMP2 > ConFigDevice.TPDOQty(DeviceNo) Then
                            MsgBox("First Index TPDOx: """ & TxCANIDNameTEMP & """ of array TxCANOpen must be TPDO1 to TPDO" & CStr(ConFigDevice.TPDOQty(DeviceNo)), MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                            SyntaxError = True
                            Return ""
                        End If
                        ' TPDOn takes the n-th configured TPDO ID, at zero-based entry n - 1; n
                        ' must run from 1 to TPDOQty.
                        TxCANIdHexaTEMP = ConFigDevice.TPDO(DeviceNo, TxCANIdHexaTEMP2 - 1)
                    Else
                        MsgBox("First Index String: """ & TxCANIDNameTEMP & """ of array RxCANOpen is invalid", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                        SyntaxError = True
                        Return ""
                    End If

                    PGNAlreadySet = False

                    If TxCANID_Quantity > 0 Then

                        For Tx_index = 0 To TxCANID_Quantity - 1
                            If Tx_index > 29 Then
                                MsgBox("The quantities for CAN ID of TxCANOpen cannot be over 30 ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                                SyntaxError = True
                                Return ""
                            End If
                            ' IDs built by the numeric pass are compared here too, so a name whose
                            ' ID equals one built explicitly reuses that slot. Example:
                            ' TxCANOpen(2)(0)=3 followed by TxCANOpen(2)(1)=5 leaves 389, and a
                            ' TPDO configured as 389 maps to slot 2.
                            If TxCANIdHexaTEMP = TxCANID_m(Tx_index, 0) Then
                                TxCANIdHexaTEMP = TxCANID_m(Tx_index, 1)
                                PGNAlreadySet = True
                                Exit For
                            End If
                        Next
                        ' The table is full at 30 rows; as in the CAN pass, the check follows the
                        ' search.
                        If TxCANID_Quantity > 29 Then
                            MsgBox("The quantities for CAN ID of TxCANOpen cannot be over 30 ", MsgBoxStyle.Critical, "Device " & CStr(DeviceNo + 1))
                            SyntaxError = True
                            Return ""
                        End If
                        ' A new ID goes into the next row and takes the lowest slot number not
                        ' already used. Example: with slots 0 and 2 taken, the name gets slot 1.
                        If PGNAlreadySet = False Then
                            TxCANID_m(TxCANID_Quantity, 0) = TxCANIdHexaTEMP
                            For Tx_index2 = 0 To 29
                                IDFree = True
                                If TxCANID_Quantity > 0 Then
                                    For Tx_index = 0 To TxCANID_Quantity - 1
                                        If Tx_index2 = TxCANID_m(Tx_index, 1) Then
                                            IDFree = False
                                            Exit For
                                        End If

                                    Next
                                End If
                                If IDFree = True Then
                                    TxCANID_m(TxCANID_Quantity, 1) = Tx_index2
                                    Exit For
                                Else
                                    Continue For
                                End If
                            Next
                            TxCANIdHexaTEMP = TxCANID_m(TxCANID_Quantity, 1)
                            TxCANID_Quantity = TxCANID_Quantity + 1
                        End If
                    Else
                        ' With an empty table, the first named ID takes slot 0.
                        TxCANID_m(0, 0) = TxCANIdHexaTEMP
                        TxCANID_m(0, 1) = 0
                        TxCANIdHexaTEMP = 0
                        TxCANID_Quantity = 1
                    End If

                    ' Replaces the quoted name with the slot, so TxCANOpen("HeartBeat")(3) becomes
                    ' TxCANOpen(1)(3) when slot 1 is assigned.
                    code = code.Substring(0, Start2 + 1) & TxCANIdHexaTEMP & code.Substring(j)
                    If PGNAlreadySet = False Then

                        ' For a new slot, two declaration lines are inserted before the reference.
                        ' Element (0) gets the ID shifted right 7 bits (the function code), and
                        ' element (1) gets the ID masked with PRE_OPERATION_CANOPEN. Example: 1797
                        ' (&H705) gives 14 for (0).
                        TxCANIDString = vbNewLine & "TxCANOpen(" & TxCANIdHexaTEMP.ToString & ")(0)=" & (TxCANID_m(TxCANID_Quantity - 1, 0) >> 7).ToString & vbNewLine
                        TxCANIDString = TxCANIDString & "TxCANOpen(" & TxCANIdHexaTEMP.ToString & ")(1)=" & (TxCANID_m(TxCANID_Quantity - 1, 0) And PRE_OPERATION_CANOPEN).ToString & vbNewLine
                        code = code.Substring(0, KeywordStart) & TxCANIDString & code.Substring(KeywordStart)
                        ' Start2 moves by the inserted length, so the search resumes after the
                        ' moved '(' and skips the inserted lines.
                        Start2 = Start2 + TxCANIDString.Length
                    End If
                    ' Marks the slot for the caller, whether new or reused.
                    TxMap_temp(TxCANIdHexaTEMP) = True
                End If
            End If
            Start1 = Start2 + 2

        Loop

        ' Reached only when every pass succeeds; by then each quoted first index handled by the
        ' passes has been replaced by a number.
        Return code

    End Function


End Class
