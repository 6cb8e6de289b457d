' Stand-in for what Windows itself puts in the registry. Mono keeps the registry as folders and
' starts with no keys, so this creates the Run and RunOnce keys that every Windows machine has, in
' the current user's hive and in the machine's hive. AutoEx writes its entries under them.
Imports Microsoft.Win32

Module RegistryKeys

    Sub Main()
        For Each Hive As RegistryKey In {Registry.CurrentUser, Registry.LocalMachine}
            Try
                For Each Name As String In {"Run", "RunOnce"}
                    Hive.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\" & Name).Close()
                Next
            Catch ex As System.Security.SecurityException
                ' As on Windows, only an administrator (root) may create the machine's keys.
                Console.WriteLine("Only root can create the keys under " & Hive.Name)
            End Try
        Next
    End Sub
End Module
