' Helpers for forms and paths: SetIcon puts Legacy Icon.ico from the startup folder onto a form on
' Windows versions before 5.1, and FormatVirtualPath trims one backslash from each end of a path.
Option Strict On
Option Explicit On 

Module hcFunctions

    Public Function SetIcon(ByVal Form As System.Windows.Forms.Form) As Object

        Try
            ' Version 5.1 and any later version exit here, so only major versions below 5, or 5.0,
            ' go on to the icon swap.
            If Environment.OSVersion.Version.Major > 5 Or (Environment.OSVersion.Version.Major = 5 And Environment.OSVersion.Version.Minor >= 1) Then
                Exit Function
            End If

            ' Only a form that already has an icon gets the file, and any load failure is
            ' swallowed by the empty catch.
            If Not Form.Icon Is Nothing Then
                Dim Path As String = Application.StartupPath & "\Legacy Icon.ico"

                If IO.File.Exists(Path) Then
                    Form.Icon = New System.Drawing.Icon(Path)
                End If
            End If

        Catch ex As Exception
        End Try

    End Function

    Public Function FormatVirtualPath(ByVal Path As String) As String
        Try
            ' Example: "\a\b\" becomes "a\b"; an empty string throws at Chars(0) and the catch
            ' returns it unchanged.
            If CStr(Path.Chars(0)) = "\" And CStr(Path.Chars(Path.Length - 1)) = "\" Then
                Path = Path.Remove(0, 1)
                Path = Path.Remove(Path.Length - 1, 1)
                Return Path
            ElseIf CStr(Path.Chars(0)) = "\" Then
                Path = Path.Remove(0, 1)
                Return Path
            ElseIf CStr(Path.Chars(Path.Length - 1)) = "\" Then
                Path = Path.Remove(Path.Length - 1, 1)
                Return Path
            End If

            Return Path
        Catch ex As Exception
            Return Path
        End Try
    End Function

End Module
