''' <summary>
''' The short client example. Flags open the library dialogs (run under xvfb-run where no display is):
'''   --ping-dialog [host]   CALNENIX.Network.Diagnostics.PingServerDialog (default host 127.0.0.1)
'''   --encryption-dialog    CALNENIX.Encryption.SimpleEncryptionSetupDialog (reads/saves Encryption.dat beside the exe)
''' </summary>
Module Program

    Function Main(ByVal args As String()) As Integer
        If args.Length > 0 AndAlso args(0) = "--ping-dialog" Then
            Dim host As String = If(args.Length > 1, args(1), "127.0.0.1")
            Using dialog As New CALNENIX.Network.Diagnostics.PingServerDialog(host)
                dialog.ShowDialog()
            End Using
            Return 0
        End If
        If args.Length > 0 AndAlso args(0) = "--encryption-dialog" Then
            Using dialog As New CALNENIX.Encryption.SimpleEncryptionSetupDialog()
                dialog.ShowDialog()
            End Using
            Return 0
        End If
        Console.WriteLine("usage: ClientExample.exe --ping-dialog [host] | --encryption-dialog")
        Return 1
    End Function

End Module
