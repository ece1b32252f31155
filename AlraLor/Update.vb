Imports System.Net
Imports System.Timers
Imports System.Management
Imports System.Text

Module Update
    'AlraLor - Update
    'This module contains the methods used to look for updates
    Public UPDATEEXISTS As Boolean

    Sub CheckForUpdate(Optional ByVal RunMinimized As Boolean = True)
        'Check if a new version exists
        Dim frmNew As New frmUpdate
        Main.myfrmupdate = frmNew
        Dim strData As String
        Dim strArray As String()

        strData = PostData()
        ' The reply is pipe-separated with the status first; PostData returns "ERROR|" on failure
        ' so this split still yields "ERROR".
        strArray = strData.Split("|"c)
        ' A status other than OK, UPGRADE or ERROR is ignored without any message.
        Select Case strArray(0)
            Case "OK" 'You already have the newest version
                If RunMinimized = False Then
                    MsgBox("You have the latest version. Please check again later.")
                End If

            Case "UPGRADE" 'New version exists
                Main.myfrmupdate.Show()
                Main.myfrmupdate.WindowState = FormWindowState.Normal
                Main.myfrmupdate.lblStatus.Text = "Status: New version available!"
                ' UPGRADE replies need at least five fields: index 1 holds the update text and
                ' index 4 the download URL.
                Main.myfrmupdate.rchUpdate.Text = strArray(1)
                Main.myfrmupdate.strDownloadURL = strArray(4)
                Main.myfrmupdate.btnDownload.Enabled = True

            Case "ERROR" 'Error when having to get version information
                ' The error box is only shown outside service mode.
                If Not Main.RUNNINGASSERVICE Then
                    MsgBox("An error has occured when AlraLor tried to check for updates. Please check that you are connected to the Internet and that your firewall allows AlraLor to access the Internet. Contact webmaster@updates.example if the error persists. If you don't want AlraLor to check for updates at startup then go to the Settings-menu and change that.", , "Error - Checking for update")
                End If
        End Select
    End Sub

    Function PostData() As String
        Dim sendData As Byte() 'Will contain the data to send
        Dim receiveData As Byte() 'Will contain the received data
        Dim sReceived As String

        Dim webClient As New WebClient
        'Very important to add this line else it will generate an error on the other end (at least on PHP servers)
        webClient.Headers.Add("Content-Type", "application/x-www-form-urlencoded")

        'This holds the data as an array.
        'It needs to be in this format: MyVar1=SomeValue
        'If you need more variables then each subsequent one should be seperated by the & symbol like this: MyVar1=SomeValue&MyVar2=SomeOtherValue
        sendData = System.Text.Encoding.ASCII.GetBytes("version=" & EncodeValue(Main.strVersion) & "&os=" & EncodeValue(GetOSVersion()) & "&macs=" & EncodeValue(GetMacAddresses()))

        Try
            'This will upload to the URL you have given it and return any data from the page in to the receiveData variable
            ' The address is a setting, so that the check can be pointed at another server.
            receiveData = webClient.UploadData(GetSetting(Main.APPNAME, Main.SECTION, "UpdateURL", "https://www.updates.example/checkversion.php"), "POST", sendData)

            sReceived = System.Text.Encoding.ASCII.GetString(receiveData)

        Catch ex As System.Exception
        End Try
        webClient.Dispose()

        ' receiveData stays Nothing when the upload throws, because the Catch discards every
        ' exception.
        If Not (receiveData Is Nothing) Then
            PostData = sReceived
        Else
            PostData = "ERROR" & "|"
        End If
    End Function

    Private Function EncodeValue(ByVal strValue As String) As String
        If strValue Is Nothing Then
            Return ""
        End If
        Return Uri.EscapeDataString(strValue)
    End Function

    Private Function GetOSVersion() As String
        ' Platform values 0 to 3 are Win32S, Win32Windows, Win32NT and WinCE.
        Select Case CInt(Environment.OSVersion.Platform)
            Case 0
                Return "Win 3.1"
            Case 1
                ' On the Win32Windows platform the minor version tells 95, 98 and ME apart.
                Select Case Environment.OSVersion.Version.Minor
                    Case 0
                        Return "Win95"
                    Case 10
                        Return "Win98"
                    Case 90
                        Return "WinME"
                    Case Else
                        Return "Unknown"
                End Select
            Case 2
                Select Case Environment.OSVersion.Version.Major
                    Case 3
                        Return "NT 3.51"
                    Case 4
                        Return "NT 4.0"
                    Case 5
                        ' Unlisted NT 5.x minors, and platforms above 3, return Nothing, which is
                        ' sent as an empty os value.
                        Select Case Environment.OSVersion.Version.Minor
                            Case 0
                                Return "Win2000"
                            Case 1
                                Return "WinXP"
                            Case 2
                                Return "Win2003"
                        End Select
                    Case Else
                        Return "Unknown"
                End Select
            Case 3
                Return "Win CE"
        End Select
    End Function

    Private Function GetMacAddresses() As String
        Dim Mc As ManagementClass
        Dim Mo As ManagementObject
        Try
            Mc = New ManagementClass("Win32_NetworkAdapterConfiguration")
            Dim Moc As ManagementObjectCollection = Mc.GetInstances
            Dim strMACAddress As String
            For Each Mo In Moc
                ' Only IP-enabled adapters are listed, joined by pipes, e.g. "AA|BB".
                If CBool(Mo.Item("IPEnabled")) = True Then
                    strMACAddress = strMACAddress & Mo.Item("MacAddress").ToString & "|"
                End If
            Next

            ' With no enabled adapter the string stays Nothing, so nothing is trimmed and an empty
            ' macs value is sent.
            If Not strMACAddress Is Nothing Then
                'Remove last |
                strMACAddress = Left(strMACAddress, strMACAddress.Length - 1)

            End If

            Return strMACAddress

        Catch exception As System.Exception
            ' WMI failures are still sent, as "Error-" plus the full exception text in the macs
            ' field.
            Return "Error-" & exception.ToString
        End Try
    End Function
End Module
