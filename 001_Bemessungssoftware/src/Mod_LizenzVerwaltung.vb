' Builds a machine string from the MAC addresses of the IP-enabled network adapters and derives an
' expected licence code from it. check_License checks that code against license.dat in MyPath.
' LizenzFileLesen and LizenzFileSchreiben share one three-line layout: a header line, the firm
' key, then the software code. The read side skips the header, so both must keep the same line
' order. The licence is accepted only when the firm key is in the fixed table of get_SubFirmID and
' the stored code equals the derived one. LizenzAnfrageSenden opens the default mail client with
' the machine string as the request code.
Imports MyDBCom.DBCommands
Imports System.Management
Module Mod_LizenzVerwaltung
    Public Sub LizenzAnfrageSenden()
        'Mail senden
        Dim MailKÖrper As String
        Dim SoftwareActivationKey As String = get_MacAdressFromSystem()
        MailKÖrper = "Lizenz-Anforderung für Firma XXX mit Anforderungs-Code: " & SoftwareActivationKey
        Dim mailText As String = "mailto:info@softwarevendor.example?subject=Lizenz-Anforderung SOLLAVO-Bemessungs-Software Modul-1&body=" & MailKÖrper
        Process.Start(mailText)
    End Sub
    Public Function check_License() As Boolean
        Dim FirmKey As String = ""
        Dim SoftCodeKey As String = ""
        ' The machine string is recomputed on every call, so adding, removing or disabling a
        ' network adapter changes the expected code.
        Dim SoftwareActivationKey As String = get_MacAdressFromSystem()
        Dim SoftwareKeyLicence As String = get_KeySingleModul01SOLLAVO(SoftwareActivationKey)

        LizenzFileLesen(FirmKey, SoftCodeKey)
        ' SubFirmKey is not a local variable, so the value set here stays after return, even when
        ' the code comparison below fails.
        SubFirmKey = get_SubFirmID(Trim(FirmKey))

        ' 0 is what get_SubFirmID gives for any firm key outside its table, which includes the
        ' case where the file could not be read.
        If SubFirmKey = 0 Then
            Return False
        ElseIf Trim(SoftCodeKey) <> SoftwareKeyLicence Then
            Return False
        End If

        Return True
    End Function
    Public Sub LizenzFileLesen(ByRef FirmKey As String, ByRef SoftwareKey As String)
        Try
            Dim sr As New IO.StreamReader(MyPath & "license.dat")
            ' Discards the header line that LizenzFileSchreiben writes first.
            sr.ReadLine()
            FirmKey = sr.ReadLine
            SoftwareKey = sr.ReadLine
            sr.Close()
        Catch
            FirmKey = ""
            SoftwareKey = ""
        End Try
    End Sub
    Public Sub LizenzFileSchreiben(ByVal FirmKey As String, ByVal SoftwareKey As String)
        Try
            Dim sw As New IO.StreamWriter(MyPath & "license.dat")
            sw.WriteLine("SOLLAVO-Bemessungs-Software Modul-1")
            sw.WriteLine(FirmKey)
            sw.WriteLine(SoftwareKey)
            sw.Close()
        Catch
        End Try
    End Sub
    Public Function check_SoftwareKey() As Boolean
        Dim SoftwareActivationKey As String = get_MacAdressFromSystem()
        Dim SoftwareKeyLicence As String = get_KeySingleModul01SOLLAVO(SoftwareActivationKey)
    End Function
    Public Function get_MacAdressFromSystem() As String

        Dim myMac As String = ""
        Dim objectMC As ManagementClass = New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim objectMOC As ManagementObjectCollection = objectMC.GetInstances()
        Dim objectMO As ManagementObject
        Dim i As Integer
        For Each objectMO In objectMOC
            ' With several IP-enabled adapters, their addresses are concatenated in enumeration
            ' order, so the result can be longer than 12 characters.
            If objectMO("IPEnabled") = True Then
                Dim curstr1 As String = objectMO("MacAddress").ToString()
                For i = 1 To Len(curstr1)
                    ' Keeps only 0-9, A-Z and a-z, so for example 00:1A:2B:3C:4D:5E becomes
                    ' 001A2B3C4D5E.
                    If (Asc(Mid(curstr1, i, 1)) >= 48 And Asc(Mid(curstr1, i, 1)) <= 57) Or (Asc(Mid(curstr1, i, 1)) >= 65 And Asc(Mid(curstr1, i, 1)) <= 90) Or (Asc(Mid(curstr1, i, 1)) >= 97 And Asc(Mid(curstr1, i, 1)) <= 122) Then myMac = myMac + Mid(curstr1, i, 1)
                Next
            End If
            objectMO.Dispose()
        Next
        Return myMac

    End Function
    Public Function get_KeySingleModul01SOLLAVO(ByVal MacKey As String) As String
        Dim i As Integer
        Dim myKey As String = ""
        If Len(MacKey) < 12 Then MacKey = RSet(MacKey, 12 - Len(MacKey))
        ' Only the first 12 characters take part. Pass i multiplies the character codes at
        ' positions i, i+3, i+6 and i+9; for 001A2B3C4D5E, pass 1 gives 48*65*51*68 = 10820160.
        ' Each pass adds 5 characters, so the key is 15 long.
        For i = 1 To 3
            Dim myCode = Asc(Mid(MacKey, i, 1)) * Asc(Mid(MacKey, i + 3, 1)) * Asc(Mid(MacKey, i + 6, 1)) * Asc(Mid(MacKey, i + 9, 1))
            myKey = myKey & get_CodeString61(myCode)
        Next
        Return myKey
    End Function
    Public Function get_SubFirmID(ByVal FirmKey As String) As Integer
        Select Case FirmKey
            Case "900C39A442997C4"
                Return 1
            Case "104081189440690"
                Return 2
            Case "440861729081B90"
                Return 3
            Case "4D1AE9861CE4299"
                Return 4
            Case "A448611895F9D91"
                Return 5
            Case "AE9324AE94D17C4"
                Return 6
            Case "7298617C44D1299"
                Return 7
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Writes a value in base 61 using the digits 0-9, a-z, then A-Y (digit 36 is A). Only the
    ''' lower five digits are emitted. Any product of four codes up to 122 stays below 61^5, so the
    ''' dropped top digit is 0 for those inputs. For example, 10820160 gives the digits 0, 47, 40,
    ''' 52, 41, which become "0LEQF".
    ''' </summary>
    Private Function get_CodeString61(ByVal Code As Integer) As String
        Dim Ziffer As Single
        Dim i As Integer
        Dim Rest As Integer
        Dim MyCode61 As String = ""
        Rest = Code
        For i = 5 To 0 Step -1
            ' Floor of the quotient is the current digit; the next line removes its share from
            ' Rest.
            Ziffer = Math.Floor(Rest / (61 ^ i))
            Rest = Rest - Ziffer * 61 ^ i
            If i < 5 Then
                If Ziffer < 10 Then
                    MyCode61 = MyCode61 & Chr(48 + Ziffer)
                ElseIf Ziffer < 36 Then
                    MyCode61 = MyCode61 & Chr(87 + Ziffer)
                Else
                    MyCode61 = MyCode61 & Chr(29 + Ziffer)
                End If
            End If
        Next i

        Return MyCode61
    End Function
End Module
