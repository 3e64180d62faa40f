' Stand-in for Windows' net command and the Messenger service it drives, which can't be had here.
' It does only what frmMain runs: "start messenger", "stop messenger" and "send NAME WORDS...".
' The service's state lives in a folder: the one NETSEND_MESSENGER_DIR names, else "messenger" under
' the temp folder. The file "running" there marks the service running; a sent message is appended to
' "received.txt" there as one line "NAME: MESSAGE", standing in for the pop-up on the receiving computer.
Module Net

    Function Main(ByVal args() As String) As Integer
        Dim folder As String = Environment.GetEnvironmentVariable("NETSEND_MESSENGER_DIR")
        If String.IsNullOrEmpty(folder) Then folder = Path.Combine(Path.GetTempPath(), "messenger")
        Directory.CreateDirectory(folder)
        Dim running As String = Path.Combine(folder, "running")
        Dim command As String = String.Join(" ", args).ToLowerInvariant()

        If command = "start messenger" Then
            If File.Exists(running) Then
                Console.WriteLine("The Messenger service has already been started.")
                Return 2
            End If
            File.WriteAllText(running, "")
            Console.WriteLine("The Messenger service was started successfully.")
        ElseIf command = "stop messenger" Then
            If Not File.Exists(running) Then
                Console.WriteLine("The Messenger service is not started.")
                Return 2
            End If
            File.Delete(running)
            Console.WriteLine("The Messenger service was stopped successfully.")
        ElseIf args.Length >= 2 AndAlso args(0).ToLowerInvariant() = "send" Then
            If Not File.Exists(running) Then
                Console.WriteLine("The Messenger service is not started: nothing was sent.")
                Return 2
            End If
            If args.Length = 2 Then
                Console.WriteLine("There is no message to send to " & args(1) & ".")
                Return 1
            End If
            File.AppendAllText(Path.Combine(folder, "received.txt"),
                args(1) & ": " & String.Join(" ", args, 2, args.Length - 2) & Environment.NewLine)
            Console.WriteLine("The message was successfully sent to " & args(1) & ".")
        Else
            Console.WriteLine("Usage: net start messenger | net stop messenger | net send NAME MESSAGE")
            Return 1
        End If
        Return 0
    End Function

End Module
