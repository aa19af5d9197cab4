' Stands in for the MRD2 reader: reads the host's frames from standard input (socat joins it to
' the pseudo-terminal the program opens as COM1) and writes the reader's replies to standard output.
Module Program

    Sub Main()
        Dim input = Console.OpenStandardInput()
        Dim output = Console.OpenStandardOutput()
        Dim reader As New MRD2Reader
        Do
            ' A frame is 01 LEN payload BCC. Lone Xon (11h) / Xoff (13h) and stray bytes get no reply.
            Dim b = input.ReadByte()
            If b < 0 Then Exit Do
            If b <> 1 Then Continue Do
            Dim len = input.ReadByte()
            If len < 0 Then Exit Do
            Dim rest(len) As Byte
            Dim got = 0
            Do While got <= len
                Dim n = input.Read(rest, got, len + 1 - got)
                If n <= 0 Then Exit Sub
                got += n
            Loop
            Dim bcc = len
            For i = 0 To len - 1
                bcc = bcc Xor rest(i)
            Next
            If bcc <> rest(len) Then Continue Do ' bad BCC: no reply

            Dim reply = reader.Answer(rest.Take(len).ToArray())
            If reply Is Nothing Then Continue Do
            Dim frame(reply.Length + 2) As Byte
            frame(0) = 1
            frame(1) = reply.Length
            bcc = reply.Length
            For i = 0 To reply.Length - 1
                frame(i + 2) = reply(i)
                bcc = bcc Xor reply(i)
            Next
            frame(reply.Length + 2) = bcc
            output.Write(frame, 0, frame.Length) ' one write, so the host sees the whole frame at once
            output.Flush()
        Loop
    End Sub

End Module
