Namespace DataTrack.Components

  Public Class Encryption

    ''' <summary>
    ''' Each character becomes (character code + key sum) × key length, written in decimal after a
    ''' random capital letter that acts as a separator. With key "AB" (KeyValue "66/2"), "A" gives
    ''' (65 + 66) × 2 = 262, for example "Q262". Empty text returns Nothing.
    ''' </summary>
    Public Shared Function Encrypt(ByVal Text As String, ByVal EncryptionKey As String) As String
      Dim KeyString As String
      Dim Str1, Str2 As String
      Dim I As Integer
      Dim j As Integer
      Dim HashCode() As String
      If Not Text = "" Then
        KeyString = KeyValue(EncryptionKey)
        HashCode = Split(KeyString, "/")
        I = 0
        ' The loop runs one step past the last character; that step's Mid yields an empty string
        ' and is skipped.
        For I = 0 To Len(Text)
          Str1 = Mid(Text, I + 1)
          Str1 = Left(Str1, 1)
          If Not Str1 = "" Then
            Str1 = Asc(Str1)
            Str1 = Int(Int(Str1) + Int(HashCode(0)))
            Str1 = Int(Int(Str1) * Int(HashCode(1)))
            ' Reseeded before each letter, so the same input encrypts differently each time; only
            ' the digits carry data.
            Randomize()
            j = Int((26 * Rnd()) + 65)
            Str2 = Str2 + Chr(j) + Str1
          End If
        Next
        Encrypt = Str2
      End If
    End Function
    ''' <summary>
    ''' Digits accumulate until the next capital letter (codes 65 to 90). They are then divided by
    ''' the key length, reduced by the key sum and turned back into a character: "Q262" with key
    ''' "AB" gives 262 / 2 − 66 = 65, "A". Any exception returns an empty string.
    ''' </summary>
    Public Shared Function Decrypt(ByVal Text As String, ByVal DecryptionKey As String) As String
      Try
        Dim KeyString, Str1, Str2 As String
        Dim I As Integer
        Dim HashCode() As String
        If Not Text = "" Then
          KeyString = KeyValue(DecryptionKey)
          HashCode = Split(KeyString, "/")
          Str1 = ""
          Str2 = ""
          For I = 1 To Len(Text)
            If Not Left(Mid(Text, I), 1) = "" Then
              If Asc(Left(Mid(Text, I), 1)) > 64 And Asc(Left(Mid(Text, I), 1)) < 91 Then
                If Not Str2 = "" Then
                  Str2 = Int(Str2 / Int(HashCode(1)))
                  Str2 = Int(Str2 - Int(HashCode(0)))
                  Str1 = Str1 + Chr(CType(Str2, Int32))
                  Str2 = ""
                End If
              Else
                Str2 = Str2 + Left(Mid(Text, I), 1)
              End If
            End If
          Next
          ' The last number has no letter after it, so it is decoded here, after the loop.
          Str2 = Int(Str2 / Int(HashCode(1)))
          Str2 = Int(Str2 - Int(HashCode(0)))
          Str1 = Str1 + Chr(CType(Str2, Int32))
          Decrypt = Str1
        Else
          Decrypt = ""
        End If
      Catch ex As Exception
        Decrypt = ""
      End Try
    End Function

    ''' <summary>
    ''' Sums the character codes from the second key character onward, because Mid starts at Pos +
    ''' 1, and returns "sum/length": "AB" yields "66/2". The length is recorded only when at least
    ''' one such character exists, so a one-character key yields "0/0".
    ''' </summary>
    Private Shared Function KeyValue(ByVal EncryptionKey As String) As String
      Dim SrcVal As Integer = 0
      Dim Pos As Integer = 1
      Dim KeyLength As Integer
      Dim Str1 As String
      For Pos = 1 To Len(EncryptionKey)
        Str1 = Mid(EncryptionKey, Pos + 1)
        Str1 = Left(Str1, 1)
        If Not Str1 = "" Then
          Str1 = Asc(Str1)
          SrcVal = Int(SrcVal + CDbl(Str1))
          KeyLength = Len(EncryptionKey)
        End If
      Next
      Return CStr(SrcVal) & "/" & CStr(KeyLength)
    End Function

  End Class


End Namespace
