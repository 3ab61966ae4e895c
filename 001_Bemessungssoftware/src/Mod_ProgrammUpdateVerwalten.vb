Option Strict On
Option Explicit On 
Imports System
Imports System.IO
Imports Microsoft.Win32


Module Mod_ProgrammUpdateVerwalten

    Public Function check_IfUpdateNecessary(ByVal ManuellerStart As Boolean) As Boolean

        Dim varTemp As DialogResult
        Dim tempUpdate As Integer
        Dim textInfoFile As StreamWriter
        Dim Sh As Integer

        'Prüfen ob Update notwenig ist.
        Dim LastTimeCheck As Date

        LastTimeCheck = get_DateUpdateSearch()

        'check if time since last update is greater than 30 days. 
        Dim tempTime As TimeSpan

        tempTime = Now.Subtract(LastTimeCheck)
        ' CType rounds to the nearest whole day, so 29.6 days already count as 30.
        tempUpdate = CType(tempTime.TotalDays, Integer)

        'addition check if 30 days have passed and if manual startup
        If ManuellerStart = True Or tempUpdate >= 30 Then
            'prüfen ob neues Update verfügbar ist
            If ManuellerStart = False Then
                varTemp = ShowMyMessage(1020, tempUpdate)
            End If

            ' A manual start skips the prompt. varTemp then keeps its default value, which is not
            ' Yes.
            If ManuellerStart = True Or varTemp = DialogResult.Yes Then
                ' The date is stamped before the updater starts, so a failed launch still
                ' postpones the next automatic prompt by 30 days.
                set_DateUpdateSearch()

                ' On success the application ends right after starting UpdateService.exe. Any
                ' failure while writing ver_id.dat or starting the updater shows message 1021, and
                ' the program keeps running.
                Try
                    'Info File für Updater erstellen
                    textInfoFile = New StreamWriter(MyPath & "ver_id.dat")
                    textInfoFile.WriteLine("EXAMPLE")
                    textInfoFile.WriteLine("V1.00.00")
                    textInfoFile.Close()


                    'Update Programm starten
                    Sh = Shell(MyPath & "UpdateService.exe", AppWinStyle.NormalFocus)
                    End
                Catch
                    ShowMyMessage(1021)
                End Try
            End If
        End If

    End Function

    Public Function get_DateUpdateSearch() As Date
        Dim ReadTextFile As StreamReader = Nothing

        ' A missing or unreadable file falls back to a fixed past date, so the 30-day check then
        ' fires.
        Try
            'Datei öffnen
            ReadTextFile = New StreamReader(MyPath & "upchk.dat")

            ' The line is parsed with the current culture, matching how set_DateUpdateSearch
            ' writes Now.
            get_DateUpdateSearch = CType(ReadTextFile.ReadLine, Date)
            ReadTextFile.Close()

        Catch

            'Datum 14.03.2008 zur Initialisierung setzen
            get_DateUpdateSearch = #3/14/2008#

        Finally
            If Not ReadTextFile Is Nothing Then ReadTextFile.Close()
        End Try

    End Function

    Public Sub set_DateUpdateSearch()
        Dim writeTextFile As StreamWriter

        ' Errors are swallowed here. get_DateUpdateSearch then falls back to the fixed date, and
        ' the prompt returns at the next check.
        Try
            'Datei zum Schreiben öffnen
            writeTextFile = New StreamWriter(MyPath & "upchk.dat", False)

            'Schreiben
            writeTextFile.WriteLine(Now)

            'Datei wieder schließen
            writeTextFile.Close()

        Catch

        End Try
    End Sub

End Module
