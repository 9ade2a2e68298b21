' Shared helpers with no module-level state, grouped around search matching, work-order filtering,
' text tokens, display formatting, UI upkeep and XML persistence. Free-text search runs
' RemoveInvalidStrings, then GetCriteria, then IsInString for each word, all inside
' IsCriteriaInString. CommandFilterIsTrue parses "command: value" filters and hands the value to
' IsObjectInString or IsObjectInArrayList. EncodeString swaps CRLF for a "{NewLine}" token that
' DecodeString and EncodeToHTML consume. RefreshListView marshals list striping onto the form's UI
' thread through the del_RefreshListView delegate. GetDeserializedClass can rewrite outdated XML
' and retry once.
Imports Microsoft.Win32
Imports FenraNor.BackgroundEngine
Imports FenraNor.ColorScheme

Public Module dtFunctions
    Public Function FormatHost(ByVal strHost As String) As String
        Dim x As Integer
        Dim Host As String
        Dim TestHost As String = strHost

        If InStr(TestHost.ToLower, "http://") <> 0 Then
            ' Substring(6) removes only "http:/"; the third slash that remains is removed by the
            ' loop below, like every other slash.
            TestHost = strHost.Substring(6)
        Else
            TestHost = strHost
        End If

        For x = 0 To TestHost.Length - 1
            If TestHost(x) <> "/" Then Host = Host & TestHost(x)
        Next

        Return Host
    End Function
    ''' <summary>
    ''' Turns a database field into text: Nothing and DBNull become "0" when ReturnNumeric is set
    ''' and Nothing otherwise, and so does any exception raised while comparing or casting. Any
    ''' other value goes through CType to String.
    ''' </summary>
    Public Function FormatDataBaseText(ByVal strText As Object, Optional ByVal ReturnNumeric As Boolean = False) As String
        Try
            ' Under VB string comparison, an empty string also equals Nothing, so "" takes this
            ' branch and gives "0" or Nothing rather than "".
            Select Case strText = Nothing
                Case True
                    If ReturnNumeric = True Then
                        Return "0"
                    Else : Return Nothing
                    End If
                Case False
                    Select Case strText Is DBNull.Value
                        Case True
                            If ReturnNumeric = True Then
                                Return "0"
                            Else : Return Nothing
                            End If
                        Case False
                            Return CType(strText, String)
                    End Select
            End Select
        Catch ex As Exception
            ' A failed conversion is reported with the same fallback as an empty value, so callers
            ' cannot tell the two cases apart.
            If ReturnNumeric = True Then
                Return "0"
            Else : Return Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Callable from any thread; the striping runs through Form.Invoke on the thread that owns the
    ''' list's form. Every exception is swallowed, including the one raised when the list sits on no
    ''' form and FindForm returns Nothing.
    ''' </summary>
    Public Sub RefreshListView(ByVal ListView As ListView)
        Try
            Dim TheForm As Form = ListView.FindForm
            Dim de As New del_RefreshListView(AddressOf xRefreshListView)
            TheForm.Invoke(de, New Object() {ListView})
        Catch e As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Repaints every row with alternating colours, starting with the window colour. Trace: item 0
    ''' sees CanAlternate True, which equals AlternateFlip, so it gets Window and the flag goes
    ''' False. Item 1 then gets Color_ListViewColor and the flag goes back to True, and the pattern
    ''' repeats.
    ''' </summary>
    Private Sub xRefreshListView(ByVal ListView As ListView)
        Dim AlternateFlip As Boolean = True, CanAlternate As Boolean = True

        For Each LV As ListViewItem In ListView.Items
            If CanAlternate = False Then
                LV.BackColor = Color_ListViewColor
                CanAlternate = True
            ElseIf CanAlternate = AlternateFlip Then
                LV.BackColor = System.Drawing.SystemColors.Window
                CanAlternate = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reports whether free text matches a search phrase. Filler words and punctuation are stripped
    ''' first, the rest is split into words, and each word is tested with IsInString. A DBNull text
    ''' or any exception gives False.
    ''' </summary>
    Public Function IsCriteriaInString(ByVal strCriteria As String, ByVal strText As Object) As Boolean
        Try
            If strText Is DBNull.Value = False Then
                Dim Criterias As ArrayList = GetCriteria(RemoveInvalidStrings(strCriteria))
                Dim Num As Integer = 0, Num2 As Integer

                For Num2 = 0 To Criterias.Count - 1
                    If IsInString(CStr(strText), CStr(Criterias(Num2))) = True Then
                        Num += 1
                    End If
                Next

                ' No words left means a match. One to three words must all match. Beyond three, at
                ' least 75% must match: with 4 words, 3 hits gives 0.75 and True, while 2 hits
                ' gives 0.5 and False. VB "/" is floating division here, so the ratio is not
                ' truncated.
                Select Case Criterias.Count
                    Case 0
                        Return True
                    Case Is <= 3
                        If Num = Criterias.Count Then
                            Return True
                        End If
                    Case Else
                        If Num / Criterias.Count >= 0.75 Then
                            Return True
                        Else : GoTo Return1
                        End If
                End Select

Return1:        Return False
            Else : Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Removes one filler word or punctuation mark per call, taking the first pattern that matches
    ''' in this order, and recurses until none remain. Matching is done on the lowercased text, but
    ''' the original text is cut, so its casing survives. An exception returns the text as it stands
    ''' at that depth.
    ''' </summary>
    Public Function RemoveInvalidStrings(ByVal str As String) As String
        Try
            If str.ToLower.IndexOf("how to") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf("how to"), "how to".Length))
            ElseIf str.ToLower.IndexOf(" from ") > -1 Then
                ' For space-wrapped patterns, cutting starts one past the leading space and drops
                ' length-1 characters, so the word and its trailing space go but the leading space
                ' stays. Trace: "Where is the file" finds " the " at 8, removes "the " from 9, and
                ' gives "Where is file".
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" from ") + 1, " from ".Length - 1))
            ElseIf str.ToLower.IndexOf(" a ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" a ") + 1, " a ".Length - 1))
            ElseIf str.ToLower.IndexOf(" am ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" am ") + 1, " am ".Length - 1))
            ElseIf str.ToLower.IndexOf(" the ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" the ") + 1, " the ".Length - 1))
            ElseIf str.ToLower.IndexOf(" to ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" to ") + 1, " to ".Length - 1))
            ElseIf str.ToLower.IndexOf("how do i") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf("how do i"), "how do i".Length))
            ElseIf str.ToLower.IndexOf("how ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf("how "), "how ".Length))
            ElseIf str.ToLower.IndexOf(" of ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" of ") + 1, " of ".Length - 1))
            ElseIf str.ToLower.IndexOf(" do ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" do ") + 1, " do ".Length - 1))
            ElseIf str.ToLower.IndexOf(" i ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" i ") + 1, " i ".Length - 1))
            ElseIf str.ToLower.IndexOf(" how ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" how ") + 1, " how ".Length - 1))
            ElseIf str.ToLower.IndexOf(" datatrack ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" datatrack ") + 1, " datatrack ".Length - 1))
            ElseIf str.ToLower.IndexOf(" desktop ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" desktop ") + 1, " desktop ".Length - 1))
            ElseIf str.ToLower.IndexOf(" web ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" web ") + 1, " web ".Length - 1))
            ElseIf str.ToLower.IndexOf(" with ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" with ") + 1, " with ".Length - 1))
            ElseIf str.ToLower.IndexOf(" can ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(" can ") + 1, " can ".Length - 1))
            ElseIf str.ToLower.IndexOf("can ") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf("can "), "can ".Length))
            ElseIf str.ToLower.IndexOf("?") > -1 Then
                ' Only one occurrence of the mark goes per call; recursion removes the rest, so
                ' "why??" needs two passes.
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf("?"), "?".Length))
            ElseIf str.ToLower.IndexOf("!") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf("!"), "!".Length))
            ElseIf str.ToLower.IndexOf(".") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf("."), ".".Length))
            ElseIf str.ToLower.IndexOf(",") > -1 Then
                Return RemoveInvalidStrings(str.Remove(str.ToLower.IndexOf(","), ",".Length))
            Else : Return str
            End If
        Catch ex As Exception
            Return str
        End Try
    End Function
    ''' <summary>
    ''' Case-insensitive containment in either direction, so "print" matches "Printer offline" and
    ''' "Printer offline" matches "print". An exception, such as a Nothing StringToFind, ends at the
    ''' default False.
    ''' </summary>
    Public Function IsInString(ByVal StringToSearch As String, ByVal StringToFind As String) As Boolean
        Try
            If StringToSearch Is DBNull.Value = False And StringToSearch IsNot Nothing Then
                If StringToSearch.ToLower.IndexOf(StringToFind.ToLower) > -1 Or StringToFind.ToLower.IndexOf(StringToSearch.ToLower) > -1 Then
                    Return True
                Else : Return False
                End If
            Else : Return False
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Splits on the space character only and trims each word, skipping empty ones, so runs of
    ''' spaces give no empty entries. Trace: "ab  cd" ends "ab" at the space, throws away two blank
    ''' pieces, and builds " cd", which trims to "cd". An empty string gives an empty list.
    ''' </summary>
    Public Function GetCriteria(ByVal strCriteria As String) As ArrayList
        Dim x As Integer, Word As String, Criteria As New ArrayList

        For x = 0 To strCriteria.Length - 1
            If x = strCriteria.Length - 1 Then
                Word &= strCriteria(x)
                If Word.Trim.Length > 0 Then Criteria.Add(Word.Trim)
                Word = ""
            Else
                If strCriteria(x + 1) = " " Then
                    Word &= strCriteria(x)
                    If Word.Trim.Length > 0 Then Criteria.Add(Word.Trim)
                    Word = ""
                Else : Word &= strCriteria(x)
                End If
            End If
        Next

        Return Criteria
    End Function
    ''' <summary>
    ''' Treats the first argument as a list split by commas, or by semicolons when no comma is
    ''' present. Each trimmed item must equal String2 exactly, ignoring case. String2 itself is not
    ''' trimmed, and Nothing in either argument gives False.
    ''' </summary>
    Public Function IsObjectInString(ByVal [String] As String, ByVal String2 As String) As Boolean
        Try
            ' Commas win: when both separators appear, semicolons stay inside the items.
            If [String].IndexOf(",") > -1 Then
                For Each str As String In [String].Split(",")
                    If str.ToLower.TrimStart().TrimEnd() = String2.ToLower Then
                        Return True
                    End If
                Next
                Return False
            ElseIf [String].IndexOf(";") > -1 Then
                For Each str As String In [String].Split(";")
                    If str.ToLower.TrimStart().TrimEnd() = String2.ToLower Then
                        Return True
                    End If
                Next
                Return False
            Else
                If [String].ToLower = String2.ToLower Then
                    Return True
                Else : Return False
                End If
            End If
        Catch e As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same splitting as IsObjectInString, but True when any item equals any entry of the list,
    ''' ignoring case. List entries are compared untrimmed. A non-string entry fails its cast in the
    ''' For Each, which is caught and gives False.
    ''' </summary>
    Public Function IsObjectInArrayList(ByVal [String] As String, ByVal ArrayList As ArrayList) As Boolean
        Try
            If [String].IndexOf(",") > -1 Then
                For Each str As String In [String].Split(",")
                    For Each st As String In ArrayList
                        If st.ToLower = str.ToLower.TrimEnd().TrimStart() Then
                            Return True
                        End If
                    Next
                Next
                Return False
            ElseIf [String].IndexOf(";") > -1 Then
                For Each str As String In [String].Split(";")
                    For Each st As String In ArrayList
                        If st.ToLower = str.ToLower.TrimEnd().TrimStart() Then
                            Return True
                        End If
                    Next
                Next
                Return False
            Else
                For Each str As String In ArrayList
                    If str.ToLower = [String].ToLower Then
                        Return True
                    End If
                Next
                Return False
            End If
        Catch e As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Object overload, picked for untyped values such as data fields. It swaps each CRLF pair for
    ''' the "{NewLine}" token; a lone CR or LF is left as is. Nothing, "" and DBNull give Nothing.
    ''' </summary>
    Public Function EncodeString(ByVal str As Object) As String
        Try
            ' With Object operands, "Not" applies to the whole comparison, so this reads as "not
            ' equal to Nothing".
            If Not str = Nothing Then
                If str IsNot DBNull.Value Then
                    Return CType(str, String).Replace(Chr(13) & Chr(10), "{NewLine}")
                Else : Return Nothing
                End If
            Else : Return Nothing
            End If
        Catch
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reverses EncodeString. Text that already held "{NewLine}" literally also turns into a line
    ''' break. When the value equals Nothing there is no explicit return, so the result is Nothing.
    ''' </summary>
    Public Function DecodeString(ByVal str As Object) As String
        Try
            If Not str = Nothing Then
                If str IsNot DBNull.Value = True Then
                    Return CType(str, String).Replace("{NewLine}", Chr(13) & Chr(10))
                Else : Return Nothing
                End If
            End If
        Catch
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' String overload with the same token rule. An empty string compares equal to Nothing here
    ''' too, so it comes back as Nothing rather than "".
    ''' </summary>
    Public Function EncodeString(ByVal str As String) As String
        Try
            If str <> Nothing Then
                If str IsNot DBNull.Value Then
                    Return str.Replace(Chr(13) & Chr(10), "{NewLine}")
                Else : Return Nothing
                End If
            Else : Return Nothing
            End If
        Catch
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' String counterpart of the Object DecodeString; an empty or Nothing input falls through and
    ''' returns Nothing.
    ''' </summary>
    Public Function DecodeString(ByVal str As String) As String
        Try
            If str <> Nothing Then
                If str IsNot DBNull.Value Then
                    Return str.Replace("{NewLine}", Chr(13) & Chr(10))
                Else : Return Nothing
                End If
            End If
        Catch
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Keeps only the digits and lays them out by count: 7, 10 or 11 digits get dashes and
    ''' brackets, with any extension digits appended as " Ext: n". Any other count, or no digits at
    ''' all, returns the input untouched, extension included.
    ''' </summary>
    Public Function FormatPhone(ByVal Phone As String) As String
        Try
            Dim AfterOne As String = Phone.ToLower
            Dim cast() As Char, castAfter() As Char, AfterTwo As String

            ' Everything from the first "x" onward is treated as the extension. Trace:
            ' "555-123-4567 x12" splits into "555-123-4567 " and "x12", whose digit runs are
            ' "5551234567" and "12".
            If AfterOne.IndexOf("x") > -1 Then
                AfterTwo = AfterOne.Substring(AfterOne.IndexOf("x"))
                AfterOne = AfterOne.Remove(AfterOne.IndexOf("x"), AfterOne.Length - AfterOne.IndexOf("x"))
            ElseIf AfterOne.IndexOf("ext") > -1 Then
                AfterTwo = AfterOne.Substring(AfterOne.IndexOf("ext"))
                AfterOne = AfterOne.Remove(AfterOne.IndexOf("ext"), AfterOne.Length - AfterOne.IndexOf("ext"))
            ElseIf AfterOne.IndexOf("ex") > -1 Then
                AfterTwo = AfterOne.Substring(AfterOne.IndexOf("ex"))
                AfterOne = AfterOne.Remove(AfterOne.IndexOf("ex"), AfterOne.Length - AfterOne.IndexOf("ex"))
            End If

            cast = GetNumersOnly(AfterOne)
            castAfter = GetNumersOnly(AfterTwo)

            If cast Is Nothing = False Then
                Select Case cast.Length
                    Case 7
                        Dim newPhone As String = New String(cast)
                        newPhone = newPhone.Insert(3, "-")
                        If castAfter Is Nothing = False Then
                            newPhone &= " Ext: " & New String(castAfter)
                        End If
                        Return newPhone
                    ' Trace for "5551234567": "(" at 0 gives "(5551234567", ") " at 4 gives "(555)
                    ' 1234567", and "-" at 9 gives "(555) 123-4567".
                    Case 10
                        Dim newPhone As String = New String(cast)
                        newPhone = newPhone.Insert(0, "(")
                        newPhone = newPhone.Insert(4, ") ")
                        newPhone = newPhone.Insert(9, "-")
                        If castAfter Is Nothing = False Then
                            newPhone &= " Ext: " & New String(castAfter)
                        End If
                        Return newPhone
                    ' Trace for "15551234567": " (" at 1 gives "1 (5551234567", ") " at 6 gives "1
                    ' (555) 1234567", and "-" at 11 gives "1 (555) 123-4567".
                    Case 11
                        Dim newPhone As String = New String(cast)
                        newPhone = newPhone.Insert(1, " (")
                        newPhone = newPhone.Insert(6, ") ")
                        newPhone = newPhone.Insert(11, "-")
                        If castAfter Is Nothing = False Then
                            newPhone &= " Ext: " & New String(castAfter)
                        End If
                        Return newPhone
                    Case Else

                        Return Phone
                End Select
            Else
                Return Phone
            End If
        Catch e As Exception
            Return Phone
        End Try
    End Function
    ''' <summary>
    ''' Returns the characters that IsNumeric accepts, in order. When none are found it returns
    ''' Nothing rather than an empty array, which is what FormatPhone tests for.
    ''' </summary>
    Public Function GetNumersOnly(ByVal Text As String) As Char()
        If Text IsNot Nothing Then
            Dim c As Char, cast() As Char
            For Each c In Text
                If IsNumeric(c) = True Then
                    ' The array grows by one slot per digit; ReDim Preserve keeps the digits
                    ' already stored.
                    If cast Is Nothing Then
                        ReDim Preserve cast(0)
                    Else : ReDim Preserve cast(cast.Length)
                    End If
                    cast(cast.Length - 1) = c
                End If
            Next
            Return cast
        Else : Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Produces "Last, First" when both names have non-blank text, otherwise whichever one does,
    ''' otherwise "". Blankness is judged after trimming, but the names are returned untrimmed. Any
    ''' exception, such as a Nothing user or name, gives "".
    ''' </summary>
    Public Function FormatFullName(ByVal User As DataTrack.Components.User) As String
        Try
            If User.User_LastName.Trim.Length > 0 And User.User_FirstName.Trim.Length > 0 Then
                Return User.User_LastName & ", " & User.User_FirstName
            ElseIf User.User_LastName.Trim.Length > 0 Then
                Return User.User_LastName
            ElseIf User.User_FirstName.Trim.Length > 0 Then
                Return User.User_FirstName
            Else : Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Replaces every occurrence of the character with the "{//}" token; Format_DecodeChar must be
    ''' given the same character to restore it.
    ''' </summary>
    Public Function Format_EncodeChar(ByVal CharToRemove As Char, ByVal Text As String) As String
        Try
            If Text.IndexOf(CharToRemove) > -1 Then
                Return Text.Replace(CharToRemove.ToString, "{//}")
            Else : Return Text
            End If
        Catch ex As Exception
            Return Text
        End Try
    End Function
    ''' <summary>
    ''' Every "{//}" becomes the given character, including any token that was in the text before
    ''' encoding.
    ''' </summary>
    Public Function Format_DecodeChar(ByVal CharToDecode As Char, ByVal Text As String) As String
        Try
            If Text.IndexOf("{//}") > -1 Then
                Return Text.Replace("{//}", CharToDecode.ToString)
            Else : Return Text
            End If
        Catch ex As Exception
            Return Text
        End Try
    End Function
    ''' <summary>
    ''' Centres the form on the primary screen's working area using the form's current size, so the
    ''' size must be set before the call. It then hooks handlers that only pump pending messages.
    ''' </summary>
    Public Sub SetFormLocation(ByVal frm As Form)
        frm.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width / 2) - (frm.Width / 2), (Screen.PrimaryScreen.WorkingArea.Height / 2) - (frm.Height / 2))
        ' Each call adds another pair of handlers, so calling twice on one form runs DoEvents
        ' twice per event.
        AddHandler frm.Closing, AddressOf OnFormClosing
        AddHandler frm.Activated, AddressOf OnFormActivated
        Application.DoEvents()
    End Sub
    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Application.DoEvents()
    End Sub
    Private Sub OnFormActivated(ByVal sender As Object, ByVal e As System.EventArgs)
        Application.DoEvents()
    End Sub
    Public Function StringContainsInvalidCharacters(ByVal [String] As String, ByVal CharacterArray() As Char) As Boolean
        Try
            For Each c As Char In CharacterArray
                If [String].IndexOf(c) > -1 Then
                    Return True
                End If
            Next
            Return False
        Catch e As Exception
            ' A failure, such as a Nothing string or array, counts as containing invalid
            ' characters, so callers reject the input.
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Sends a request and reports True only for HTTP status 200. Error statuses raise from
    ''' GetResponse and give False, as does any other failure.
    ''' </summary>
    Public Function CheckConnection(ByVal url As String) As Boolean
        Dim CheckURL As String = url, result As Boolean
        Dim objWebReq As System.Net.HttpWebRequest
        Dim objResp As System.Net.HttpWebResponse

        result = False
        Try
            ' WebRequest.Create returns the general request type; a non-HTTP scheme fails the
            ' conversion to HttpWebRequest and ends in the False branch.
            objWebReq = System.Net.WebRequest.Create(CheckURL)
            objResp = objWebReq.GetResponse
            If objResp.StatusCode = 200 Then
                result = True
            Else
                result = False
            End If
            Return result
        Catch E As Exception
            result = False
            Return result
        Finally
            ' The response is closed on every path, including after the early returns, so the
            ' connection is freed.
            If objResp IsNot Nothing Then objResp.Close()
            objResp = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Splits on the space character like GetCriteria but without trimming, so tabs stay inside
    ''' words. Blank or whitespace-only text gives an empty list. Nothing is not handled here, so
    ''' that exception reaches the caller.
    ''' </summary>
    Public Function GetStrings(ByVal strText As String) As ArrayList
        Dim Letter As Char, Word As String = "", Words As ArrayList
        If strText.Trim.Length = 0 Then Return New ArrayList
        Words = New ArrayList

        For Each Letter In strText
            ' A space ends the current word only when that word has non-blank text; otherwise the
            ' space is skipped and nothing is added.
            If Letter <> " " Then Word &= Letter Else If Word.Trim.Length = 0 Then Else : Words.Add(Word) : Word = ""
        Next
        If Word.Trim.Length = 0 Then Else Words.Add(Word)
        Return Words
    End Function
    ''' <summary>
    ''' Maps a response code to a user-facing message, and most failure messages end with the
    ''' numeric code. Values given no message here return Nothing.
    ''' </summary>
    Public Function ErrorGenerator(ByVal RequestResponse As TheRequestResponse) As String
        Try
            Select Case RequestResponse
                Case TheRequestResponse.False
                    Return "An unspecified error has occurred.  Error Type: " & CInt(RequestResponse)
                Case TheRequestResponse.True
                    Return "Operation completed successfully."
                Case TheRequestResponse.Disconnected
                    Return "The connection to the server has been severed.  Error Type: " & CInt(RequestResponse)
                Case TheRequestResponse.Unknown
                    Return "An unspecified error has occurred.  Error Type: " & CInt(RequestResponse)
                Case TheRequestResponse.Restricted
                    Return "Restricted Folder."
                Case TheRequestResponse.Folder_NotFound
                    Return "The source or destination could not be found.  Error Type: " & CInt(RequestResponse)
                Case TheRequestResponse.Folder_InUse
                    Return "The source or destination folder is in use.  Error Type: " & CInt(RequestResponse)
                Case TheRequestResponse.WorkOrder_InUse
                    Return "File System Error: The work order is currently in use.  Error Type: " & CInt(RequestResponse)
                Case TheRequestResponse.WorkOrder_NotFound
                    Return "File System Error: The work order was not found on the file system.  Error Type: " & CInt(RequestResponse)
                Case TheRequestResponse.Folder_AlreadyExists
                    Return "File System Error: A folder with the name you specified already exists.  Error Type: " & CInt(RequestResponse)
                Case TheRequestResponse.ArchiveExtractionError_WorkOrderExists
                    Return "Extraction Error: A duplicate work order with the same ID is currently on the file system.  Error Type: " & CInt(RequestResponse)
                Case TheRequestResponse.Permissions_ReadRestriction
                    Return "Access denied: you may not read from this folder."
                Case TheRequestResponse.Permissions_WriteRestriction
                    Return "Access denied: you may not write to this folder."
                Case TheRequestResponse.Permissions_ModifyRestriction
                    Return "Access denied: you may not modify this folder's contents."
                Case TheRequestResponse.Permissions_DeleteRestriction
                    Return "Access denied: you do not have sufficient privileges to delete items within this folder."
                Case TheRequestResponse.WorkOrder_Modified
                    Return "This work order has been edited on another computer since you last opened it."
                Case TheRequestResponse.User_NotFound
                    Return "The requested user could not be found."
                Case TheRequestResponse.User_UsernameAlreadyUsed
                    Return "The username you have specified is already in use by another user.  Please specify a different one."
                Case TheRequestResponse.User_UsernameRestrictedCharacters
                    Return "The username you have specified contains one or more of the following invalid characters: " & vbCrLf _
                    & vbCrLf & "\ / : * ? "" < > |"
                Case TheRequestResponse.User_ReadAccessDenied
                    Return "Access denied: you may not view other users' accounts."
                Case TheRequestResponse.User_ModifyAccessDenied
                    Return "Access denied: you may not modify users."
                Case TheRequestResponse.Server_ClientIncompatible
                    Return "You are using an outdated version of the " & Application.ProductName & ". Your version is incompatible with the server to which you are attempting to connect." & vbCrLf & vbCrLf & "Current Version: " & Application.ProductVersion
                Case TheRequestResponse.Server_RecycleBinDisabled
                    Return "The Recycle Bin has been disabled by your system administrator."
                Case TheRequestResponse.ArchiveExtractionError_ArchiveNotFound
            End Select
        Catch e As Exception
        End Try
    End Function
    ''' <summary>
    ''' TheRequestResponse.True and every value numerically 50 or above count as non-errors;
    ''' everything else, including False and Unknown, is an error.
    ''' </summary>
    Public Function IsError(ByVal RequestResponse As TheRequestResponse) As Boolean
        If RequestResponse = TheRequestResponse.True Then Return False
        If RequestResponse >= 50 Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Prefixes "#" and left-pads with zeros to four characters: "7" gives "#0007", "42" gives
    ''' "#0042" and "12345" gives "#12345". An empty title matches no case and returns Nothing.
    ''' </summary>
    Public Function FormatKBTitle(ByVal Title As String) As String
        Try
            If Title.Length < 4 Then
                Select Case Title.Length
                    Case 3
                        Return "#0" & Title
                    Case 2
                        Return "#00" & Title
                    Case 1
                        Return "#000" & Title
                End Select
            Else
                Return "#" & Title
            End If
        Catch ex As Exception
            Return Title
        End Try
    End Function
    ''' <summary>
    ''' Removes only the first "#", wherever it is, and keeps the padding zeros, so "#0007" gives
    ''' "0007". Without a "#", IndexOf gives -1, Remove throws, and the title comes back unchanged.
    ''' </summary>
    Public Function UnFormatKBTitle(ByVal Title As String) As String
        Try
            Return Title.Remove(Title.IndexOf("#"), 1)
        Catch ex As Exception
            Return Title
        End Try
    End Function
    ''' <summary>
    ''' Turns text carrying EncodeString's "{NewLine}" tokens into a table with one row per line.
    ''' Real semicolons are parked as "{SemiColon}" so that only the tokens split rows. Trace:
    ''' "a;b{NewLine}c" becomes "&lt;TR&gt;a;b&lt;/TR&gt;&lt;TR&gt;c&lt;/TR&gt;" inside the table
    ''' tags.
    ''' </summary>
    Public Function EncodeToHTML(ByVal str As String)
        Try
            If str IsNot Nothing Then
                str = str.Replace(";", "{SemiColon}")
                str = str.Replace("{NewLine}", ";")
                Dim AfterOne As String = "<TABLE BORDER=0 WIDTH=100% HEIGHT=100% CELLPADDING=3>"

                For Each st As String In str.Split(";")
                    AfterOne &= "<TR>" & st.Replace("{SemiColon}", ";") & "</TR>"
                Next
                AfterOne &= "</TABLE>"

                Return AfterOne
            Else : Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Splits a backslash path into its segments. "\" or "" (which includes Nothing under VB
    ''' comparison) gives an empty list. A leading or trailing backslash adds no segment, but
    ''' doubled backslashes yield empty segments.
    ''' </summary>
    Public Function ParsePath(ByVal Path As String) As ArrayList
        Dim Index As Integer, Segments As New ArrayList, Segment As String

        If Path = "\" = True Or Path = "" Then Return Segments

        ' Trace "\a\b": the first backslash is skipped, "a" is collected and stored at the next
        ' backslash, and "b" is stored at the last character. A one-character path takes the
        ' last-character branch straight away.
        For Index = 0 To Path.Length - 1
            If Index = 0 And Path.Length > 1 Then
                If Path(Index) <> "\" Then Segment &= Path(Index)
            ElseIf Index = Path.Length - 1 Then
                If Path(Index) <> "\" Then Segment &= Path(Index)
                Segments.Add(Segment)
                Exit For
            Else
                If Path(Index) = "\" Then
                    Segments.Add(Segment)
                    Segment = ""
                Else : Segment &= Path(Index)
                End If
            End If
        Next

        Return Segments
    End Function
    ''' <summary>
    ''' Normalises a path to one leading backslash and no trailing backslash: "a\b\" gives "\a\b"
    ''' and "a" gives "\a". Only one trailing backslash is removed, and "\" alone becomes "".
    ''' Nothing or "" gives "".
    ''' </summary>
    Public Function FormatPath(ByVal Path As String) As String
        Try
            If Path = Nothing = False Then
                If Path(0) <> "\" And Path(Path.Length - 1) = "\" Then
                    Return "\" & Path.Remove(Path.Length - 1, 1)
                ElseIf Path(Path.Length - 1) = "\" Then
                    Return Path.Remove(Path.Length - 1, 1)
                ElseIf Path(0) <> "\" Then
                    Return "\" & Path
                Else : Return Path
                End If
            Else : Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Uses 1000, not 1024, and rounds to one decimal: 999 gives "999 Bytes", 1500 gives "1.5 KB"
    ''' and 1049 gives "1 KB", because a whole Double prints without a decimal.
    ''' </summary>
    Public Function GenerateSize(ByVal strSize As Integer) As String
        Try
            If strSize < 1000 Then
                Return strSize & " Bytes"
            Else
                Return Math.Round(strSize / 1000, 1) & " KB"
            End If
        Catch e As Exception
            Return "0 Bytes"
        End Try
    End Function
    Public Function Encode(ByVal strText As String, ByVal AssemblySecurityKey As String) As String
        Try
            ' Only the exact key literal enables the transform; any other key, or a failure,
            ' returns Nothing. Each byte of the ASCII form is replaced by the complement of its
            ' seven bits, so that encoding the result again gives the text back.
            If AssemblySecurityKey = "YOUR_ASSEMBLY_SECURITY_KEY" = True Then
                ' ASCII encoding turns any character outside 0-127 into "?" before the transform,
                ' so the round trip holds only for ASCII text.
                Dim BytesArray() As Byte = System.Text.Encoding.ASCII.GetBytes(strText)
                Dim x As Integer, Finally_Bytes(BytesArray.Length - 1) As Byte
                For x = 0 To BytesArray.Length - 1
                    ' Masking with &H7F keeps every result byte within 0-127, so GetString maps
                    ' bytes back one to one. Trace: "A" is 65, or &H41; Not gives &HBE, and the
                    ' mask leaves &H3E, which is ">".
                    Finally_Bytes(x) = (Not BytesArray(x)) And &H7F
                Next
                Return System.Text.Encoding.ASCII.GetString(Finally_Bytes)
            Else : Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Evaluates a "command: value" filter against one work order, with the value matched
    ''' case-insensitively by the list helpers. Unknown commands, "work order", "wo", and any
    ''' exception all give False.
    ''' </summary>
    Public Function CommandFilterIsTrue(ByVal strCriteria As String, ByVal WorkOrder As FenraNor.DataTrack.Components.WorkOrder) As Boolean
        Try
            ' Only the first two colon-separated fields are used; a filter without a colon fails
            ' on the second field and ends in the catch with False.
            Dim fields() As String = strCriteria.Split(":"), Command, CommandVerbage As String
            If fields Is Nothing = False Then
                Command = fields(0).TrimStart().TrimEnd().ToLower
                CommandVerbage = fields(1).TrimStart().TrimEnd().ToLower

                Select Case Command
                    ' Trace "Tech: alpha, beta": the command becomes "tech" and the value "alpha,
                    ' beta", which IsObjectInArrayList splits on the comma, matching when either
                    ' name equals any technician.
                    Case "technician" : Return IsObjectInArrayList(CommandVerbage, WorkOrder.WoTechnician)
                    Case "technicians" : Return IsObjectInArrayList(CommandVerbage, WorkOrder.WoTechnician)
                    Case "tech" : Return IsObjectInArrayList(CommandVerbage, WorkOrder.WoTechnician)
                    Case "techs" : Return IsObjectInArrayList(CommandVerbage, WorkOrder.WoTechnician)
                    Case "work order" : Return False
                    Case "wo" : Return False
                    ' The lowercased value must equal WoId exactly; a mismatch leaves the Select
                    ' and reaches the final False.
                    Case "wo#" : If CommandVerbage <> WorkOrder.WoId Then Exit Select Else Return True
                    ' Tries the requester first and, failing that, the technicians, so "user"
                    ' matches either role.
                    Case "user"
                        Select Case IsObjectInString(CommandVerbage, WorkOrder.WoRequester)
                            Case False : Return IsObjectInArrayList(CommandVerbage, WorkOrder.WoTechnician)
                            Case True : Return True
                        End Select
                    ' The filter value is the list and the requester is compared whole, so
                    ' "requester: a; b" matches a requester equal to "a" or "b".
                    Case "requester" : Return IsObjectInString(CommandVerbage, WorkOrder.WoRequester)
                    Case "department" : Return IsObjectInString(CommandVerbage, WorkOrder.WoDepartment)
                    Case "location" : Return IsObjectInString(CommandVerbage, WorkOrder.WoLocation)
                End Select
            Else : Return False
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Serialises through a StringWriter, so the XML declaration names UTF-16 whatever encoding the
    ''' string is later saved in.
    ''' </summary>
    Public Function GetSerializedClass(ByVal clsObject As Object, ByVal clsType As Type) As String
        Dim Writer As New System.IO.StringWriter, x As New System.Xml.Serialization.XmlSerializer(clsType)
        x.Serialize(Writer, clsObject)
        Return Writer.ToString
    End Function
    ''' <summary>
    ''' On a failed deserialisation with UpdateCollection set, the user is asked to repair. A "yes"
    ''' rewrites known element values and retries once with UpdateCollection off, so the user is
    ''' never asked twice. Any other path returns Nothing.
    ''' </summary>
    Public Function GetDeserializedClass(ByVal XML As String, ByVal clsType As Type, ByVal UpdateCollection As Boolean) As Object
        ' Each entry is "old|new": the FolderType values Restricted and Standard become Folder,
        ' and Server becomes WorkOrders.
        Dim str() As String = {"<FolderType>Restricted</FolderType>|<FolderType>Folder</FolderType>", _
                               "<FolderType>Standard</FolderType>|<FolderType>Folder</FolderType>", _
                               "<FolderType>Server</FolderType>|<FolderType>WorkOrders</FolderType>"}

        Try
            Dim X As New System.Xml.Serialization.XmlSerializer(clsType), Obj As Object = X.Deserialize(New System.IO.StringReader(XML))
            Return Obj
        Catch ex As Exception
            If UpdateCollection = True Then
                Select Case MessageBox.Show("It appears as though the data file is outdated or currupt.  Would you like to repair this?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                    Case DialogResult.Yes
                        Try
                            For Each st As String In str
                                Try
                                    Dim strArray() As String = st.Split("|"), Old As String = strArray(0), [New] As String = strArray(1)
                                    XML = XML.Replace(Old, [New])
                                Catch e As Exception

                                End Try
                            Next

                            ' The retry passes False, so a second failure ends silently with
                            ' Nothing instead of prompting again.
                            Return GetDeserializedClass(XML, clsType, False)
                        Catch ex2 As Exception

                        End Try
                End Select
            End If
        End Try
    End Function
    ''' <summary>
    ''' Like the three-argument overload but never prompts: empty or Nothing XML, or any failure,
    ''' gives Nothing.
    ''' </summary>
    Public Function GetDeserializedClass(ByVal XML As String, ByVal clsType As Type) As Object
        Try
            If XML <> "" Then
                Dim X As New System.Xml.Serialization.XmlSerializer(clsType), Obj As Object = X.Deserialize(New System.IO.StringReader(XML))
                Return Obj
            Else : Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Signature matching xRefreshListView, so RefreshListView can pass it to Form.Invoke.
    ''' </summary>
    Private Delegate Sub del_RefreshListView(ByVal ListView As ListView)
End Module
