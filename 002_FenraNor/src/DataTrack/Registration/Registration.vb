Imports Microsoft.Win32

Namespace DataTrack.Registration
Public Class Registration

    ''' <summary>
    ''' All registration state is kept under this HKLM key. CreateSubKey creates the key when it is
    ''' missing, so every call needs write access to HKLM. Without it, the call fails and the error
    ''' box is shown.
    ''' </summary>
    Friend Const RegistrationPath As String = "SYSTEM\CurrentControlSet\Control\SystemProviderManagement1"
    Friend Const Registration1 As String = "SystemProvider1"
    Friend Const Registration2 As String = "SystemProvider2"
    Friend Const Registration3 As String = "SystemProvider3"
    Friend Const Registration4 As String = "SystemProvider4"
    Friend Const Registration5 As String = "SystemProvider5"

    Friend Shared Function GetRegistered() As Boolean

        Try
            Dim objConfigure As RegistryKey = _
               Registry.LocalMachine

            Dim objRegistry As RegistryKey

            objRegistry = objConfigure.CreateSubKey(RegistrationPath)

            If Not objRegistry Is Nothing Then
                ' A missing value converts to False, so an absent entry means unregistered.
                Return CType(objRegistry.GetValue(Registration1), Boolean)
            End If

        Catch ex As Exception

            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", _
                            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)


            Return False

        End Try

    End Function


    Friend Shared Function GetRegistrationDate() As Date

        Try
            Dim objConfigure As RegistryKey = _
                          Registry.LocalMachine
            Dim objRegistry As RegistryKey
            objRegistry = objConfigure.CreateSubKey(RegistrationPath)

            If Not objRegistry Is Nothing Then
                ' A missing value converts to Date's default (year 1), which leaves a large
                ' negative number of days, so the trial counts as expired.
                Return objRegistry.GetValue(Registration2)
            Else
                Return Now
            End If

        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", _
                            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Now
        End Try

    End Function

    Friend Shared Sub SetRegistration(ByVal Registered As Boolean)

        Try
            Dim objConfigure As RegistryKey = _
            Registry.LocalMachine
            Dim objRegistry As RegistryKey

            objRegistry = objConfigure.CreateSubKey(RegistrationPath)

            objRegistry.SetValue(Registration1, Registered)

        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", _
                            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    Friend Shared Sub SetRegistrationDate()

        Try

            Dim objConfigure As RegistryKey = _
                                     Registry.LocalMachine

            Dim objRegistry As RegistryKey
            objRegistry = objConfigure.CreateSubKey(RegistrationPath)

            ' The trial ends 15 days from now. Right after this, GetDaysLeftToRegister returns 14,
            ' because TimeSpan.Days drops the part of a day that remains.
            objRegistry.SetValue(Registration2, Now.AddDays(15))

        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", _
                            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Friend Shared Function GetFirstRun() As Boolean

        Try
            Dim objConfigure As RegistryKey = _
                        Registry.LocalMachine

            Dim objRegistry As RegistryKey
            objRegistry = objConfigure.CreateSubKey(RegistrationPath)

            If Not objRegistry Is Nothing Then
                ' Only the presence of the value matters. Once SetFirstRun has been called with
                ' either True or False, this returns False.
                Dim objData As Object = objRegistry.GetValue(Registration3)
                If objData Is Nothing Then
                    'This is the first run.
                    Return True
                Else
                    'This is not the first run.
                    Return False
                End If

            Else
                Return True
            End If

        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", _
                            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        End Try

    End Function

    Friend Shared Sub SetFirstRun(ByVal IsFirstRun As Boolean)

        Try
            Dim objConfigure As RegistryKey = _
                        Registry.LocalMachine
            Dim objRegistry As RegistryKey
            objRegistry = objConfigure.CreateSubKey(RegistrationPath)

            objRegistry.SetValue(Registration3, IsFirstRun)

        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", _
                            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Friend Shared Function ShowCloseNotification() As Boolean

        Try
            Dim objConfigure As RegistryKey = _
                         Registry.LocalMachine
            Dim objRegistry As RegistryKey
            objRegistry = objConfigure.CreateSubKey(RegistrationPath)

            If Not objRegistry Is Nothing Then
                ' As with the first-run flag, any stored value suppresses the notification, not
                ' just False.
                Dim objData As Object = objRegistry.GetValue(Registration4)
                If objData Is Nothing Then
                    'We have not displayed the close notification yet.
                    Return True
                Else
                    'We already displayed it, so dont show it again.
                    Return False
                End If

            Else
                Return True
            End If

        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", _
                            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        End Try

    End Function

    Friend Shared Sub SetShowCloseNotification()

        Try
            Dim objConfigure As RegistryKey = _
                         Registry.LocalMachine
            Dim objRegistry As RegistryKey
            objRegistry = objConfigure.CreateSubKey(RegistrationPath)

            objRegistry.SetValue(Registration4, False)

        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", _
                            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub


    Friend Shared Function IsPassedRegistrationPassedDue() As Boolean

        Dim xRegistered As Boolean = GetRegistered()

        If xRegistered = False Then
            Dim objRegistrationDate As Date = GetRegistrationDate()
            'See if the trial period has passed.
            Dim xDaysLeft As Integer = objRegistrationDate.Subtract(Now).Days
            ' True once less than one full day remains. For example, 0 days 20 hours gives Days =
            ' 0, which counts as expired.
            If GetDaysLeftToRegister() <= 0 Then
                Return True
            Else
                Return False
            End If
        ElseIf xRegistered = True Then
            ' A registered copy never expires, whatever date is stored.
            Return False
        End If

    End Function

    Friend Shared Function GetDaysLeftToRegister() As Integer

        Try

            Dim objRegistrationDate As Date = GetRegistrationDate()
            ' TimeSpan.Days truncates toward zero. If the date is 14 days 23 hours away, this
            ' returns 14. If it is 10 hours in the past, it returns 0, not -1.
            Return objRegistrationDate.Subtract(Now).Days

        Catch ex As Exception
            ' Any failure reads as no days left.
            Return 0
        End Try


    End Function

    Friend Shared Function ExtendRegistrationDate1Week() As Boolean

        Try
            Dim objConfigure As RegistryKey = _
                          Registry.LocalMachine
            Dim objRegistry As RegistryKey
            objRegistry = objConfigure.CreateSubKey(RegistrationPath)

            ' Registration5 allows only one extension in total, shared by the one-week and
            ' two-week versions. After either has run, both return False.
            If objRegistry.GetValue(Registration5, False) = False Then


                ' The new end date is counted from now, not from the old one. Eight days shows as
                ' 7 days left because the partial day is dropped.
                objRegistry.SetValue(Registration2, Now.AddDays(8))
                objRegistry.SetValue(Registration5, True)

                Return True

            Else

                Return False

            End If

        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", _
                                              Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    Friend Shared Function ExtendRegistrationDate2Week() As Boolean

        Try
            Dim objConfigure As RegistryKey = _
                         Registry.LocalMachine

            Dim objRegistry As RegistryKey
            objRegistry = objConfigure.CreateSubKey(RegistrationPath)

            If objRegistry.GetValue(Registration5, False) = False Then

                ' Fifteen days shows as 14 days left, for the same reason.
                objRegistry.SetValue(Registration2, Now.AddDays(15))
                objRegistry.SetValue(Registration5, True)

                Return True

            Else

                Return False

            End If

        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", _
                                             Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function


End Class
End Namespace
