Imports Microsoft.Win32
Imports FenraNor.DataTrack.Forms.modForms

Namespace DataTrack.Registration

    Public Class Registration

#Region "  Windows Registation methods "

        ''' <summary>
        ''' Every method opens this one HKLM subkey with CreateSubKey, which creates the key when it
        ''' is absent, so even a read leaves the key in place. Writes under HKLM usually need
        ''' administrative rights, and each method except GetRegistered shows a message box when
        ''' access fails.
        ''' </summary>
        Friend Const RegistrationPath As String = "SYSTEM\CurrentControlSet\Control\SystemProviderManagement2"
        ''' <summary>
        ''' The value names are used this way: Registration1 holds the registered flag,
        ''' Registration2 the grace-period deadline, Registration3 the first-run marker, and
        ''' Registration5 records that the single grace extension has been used.
        ''' </summary>
        Friend Const Registration1 As String = "SystemProvider1"
        Friend Const Registration2 As String = "SystemProvider2"
        Friend Const Registration3 As String = "SystemProvider3"
        Friend Const Registration4 As String = "SystemProvider4"
        Friend Const Registration5 As String = "SystemProvider5"

        ' Checks if the product is registered, if not, does registration check
        Friend Shared Sub CheckRegistration()
            ' A registered product skips every check. Otherwise the stored deadline decides
            ' between forcing registration and only reminding the user through a balloon.
            Dim IsRegistered As Boolean = GetRegistered()
            If IsRegistered = False Then
                Dim d As Date = GetRegistrationDate()
                ' TimeSpan.Days truncates toward zero. With 10 days 6 hours left the result is 10.
                ' With 18 hours left it is 0, so the last partial day already takes the
                ' forced-registration branch.
                Dim RemainingDays As Integer = d.Subtract(Now).Days
                If RemainingDays <= 0 Then
                    ' The dialog opens only when the module-level frmRegister reference is
                    ' Nothing, so a second copy is not opened. It is modal, and any result other
                    ' than OK ends the process.
                    If DataTrack.Forms.modForms.frmRegister Is Nothing Then
                        If New frmRegister().ShowDialog() <> DialogResult.OK Then
                            Try
                                ' If closing the main form throws, for example when frmMain is
                                ' Nothing, the Catch still exits the application and ends the
                                ' process.
                                DataTrack.Forms.modForms.frmMain.Close()
                                Application.Exit()
                                End
                            Catch ex As Exception
                                Application.Exit()
                                End
                            End Try
                        End If
                    End If
                Else
                    ' The reminder needs the main form's tray icon, so nothing is shown before
                    ' that form exists. The balloon stays for 15000 ms, which is 15 seconds.
                    If Not DataTrack.Forms.modForms.frmMain Is Nothing Then
                        DataTrack.Forms.modForms.frmMain.notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "You have approximately " & _
                            CStr(RemainingDays) & " day(s) until you will be required to register the " & _
                            Application.ProductName & _
                            "." & vbCrLf & vbCrLf & "To register now, select Register Product from the Help menu.", "Software Registration", 15000)
                    End If
                End If
            End If
        End Sub

        ' Returns if the program has been registered
        Friend Shared Function GetRegistered() As Boolean
            Try
                Dim RegKey As RegistryKey = Registry.LocalMachine
                RegKey = RegKey.CreateSubKey(RegistrationPath)
                If Not RegKey Is Nothing Then
                    ' The stored object is converted implicitly to Boolean, and a missing value
                    ' converts to False. Any exception also yields False, and unlike the other
                    ' methods no message is shown.
                    Return RegKey.GetValue(Registration1)
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        ' Returns the registration date
        Friend Shared Function GetRegistrationDate() As Date
            Try
                Dim RegKey As RegistryKey = Registry.LocalMachine
                RegKey = RegKey.CreateSubKey(RegistrationPath)
                If Not RegKey Is Nothing Then
                    ' The stored value is converted implicitly to Date. A missing value becomes
                    ' the default Date in year 1, so RemainingDays is far below zero and
                    ' registration is forced.
                    Return RegKey.GetValue(Registration2)
                Else
                    ' Returning Now makes RemainingDays 0 in CheckRegistration, which also forces
                    ' the registration dialog.
                    Return Now
                End If
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Now
            End Try
        End Function

        ' Returns the first run status
        Friend Shared Function GetFirstRun() As Boolean
            Try
                Dim RegKey As RegistryKey = Registry.LocalMachine
                RegKey = RegKey.CreateSubKey(RegistrationPath)
                If Not RegKey Is Nothing Then
                    ' Only the presence of the value matters, not its content. Once SetFirstRun
                    ' has written either True or False, this function returns False.
                    Dim Value As Object = RegKey.GetValue(Registration3)
                    If Value Is Nothing Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return True
                End If
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' A read failure counts as a first run.
                Return True
            End Try
        End Function

        ' Sets the first run status
        Friend Shared Sub SetFirstRun(ByVal IsFirstRun As Boolean)
            Try
                Dim RegKey As RegistryKey = Registry.LocalMachine
                RegKey = RegKey.CreateSubKey(RegistrationPath)
                ' Writing any value here, True or False, makes every later GetFirstRun call report
                ' that this is not a first run.
                RegKey.SetValue(Registration3, IsFirstRun)
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ' Sets the registration status
        Friend Shared Sub SetRegistration(ByVal Registered As Boolean)
            Try
                Dim RegKey As RegistryKey = Registry.LocalMachine
                RegKey = RegKey.CreateSubKey(RegistrationPath)
                RegKey.SetValue(Registration1, Registered)
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ''' <summary>
        ''' Starts a 15-day grace period counted from the moment of the call, and it overwrites any
        ''' earlier deadline.
        ''' </summary>
        Friend Shared Sub SetRegistrationDate()
            Try
                Dim RegKey As RegistryKey = Registry.LocalMachine
                RegKey = RegKey.CreateSubKey(RegistrationPath)
                ' Right after this call CheckRegistration sees 14 days and some hours remaining,
                ' so the balloon reports 14 days.
                RegKey.SetValue(Registration2, Now.AddDays(15))
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ' Extends the registration grace period one week
        ' Returns true if successfully extended
        Friend Shared Function ExtendRegistrationDate1Week() As Boolean
            Try
                Dim RegKey As RegistryKey = Registry.LocalMachine
                RegKey = RegKey.CreateSubKey(RegistrationPath)
                ' A missing Registration5 value defaults to False. Both extension methods share
                ' this flag, so only one extension, of either length, is ever granted.
                If RegKey.GetValue(Registration5, False) = False Then
                    ' The new deadline is 8 days from now and is not added to the old deadline. A
                    ' check made immediately afterwards therefore reports 7 days.
                    RegKey.SetValue(Registration2, Now.AddDays(8))
                    RegKey.SetValue(Registration5, True)
                    Return True
                End If
                ' The extension was already used, so the deadline is left unchanged.
                Return False
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Function

        ' Extends the registration grace period two weeks
        ' Returns true if successfully extended
        Friend Shared Function ExtendRegistrationDate2Week() As Boolean
            Try
                Dim RegKey As RegistryKey = Registry.LocalMachine
                RegKey = RegKey.CreateSubKey(RegistrationPath)
                If RegKey.GetValue(Registration5, False) = False Then
                    ' This sets the deadline to 15 days from now, the same length as the initial
                    ' grace period, and it replaces the current deadline instead of adding to it.
                    RegKey.SetValue(Registration2, Now.AddDays(15))
                    RegKey.SetValue(Registration5, True)
                    Return True
                End If
                Return False
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Function

#End Region

    End Class

End Namespace
