''' <summary>
''' Stand-in for the CAM encoder device, which can't be had here. It plays the device's side of
''' the serial protocol that frmCAM.GeneratorsAndLink.vb and frmCAM.ProgrammingFilesAndLanguage.vb
''' speak, on its standard input and output:
'''   socat PTY,link=/dev/ttyACM0,raw,echo=0 EXEC:"mono EncoderStandIn.exe"
''' makes it a serial port that the program finds. It holds an 8192-byte CAM memory and a
''' 32-bit password that the frames read and write.
''' </summary>
Module Program

    Const FirmwareRevision As Byte = 3
    Const ResolutionCode As Byte = 5            ' 5 = 8192 positions
    Const Flags As Byte = 2 Or (1 << 2)         ' bit 1: CAM device; bits 2-3 = 1: 8192 addresses

    ReadOnly Memory(8191) As Byte
    Dim Password As UInteger

    ReadOnly Input As IO.Stream = Console.OpenStandardInput()
    ReadOnly Output As IO.Stream = Console.OpenStandardOutput()

    Sub Main()
        Do
            Dim command = Input.ReadByte()
            If command < 0 Then Exit Do
            Select Case command
                Case &H80       ' connection request
                    Reply(&H87, 0, FirmwareRevision, ResolutionCode, Flags)
                Case &H92       ' password request
                    Reply(&H93, CByte(Password >> 24), CByte((Password >> 16) And &HFF), CByte((Password >> 8) And &HFF), CByte(Password And &HFF))
                Case &H8B       ' read 16 bytes from an address
                    Dim a = Take(2)
                    Dim address = (CInt(a(0)) << 8 Or a(1)) And 8191
                    Dim frame As New List(Of Byte) From {&H8C, a(0), a(1)}
                    For i = 0 To 15
                        frame.Add(Memory((address + i) And 8191))
                    Next
                    Reply(frame.ToArray())
                Case &H8D       ' write 16 bytes at an address
                    Dim a = Take(18)
                    Dim address = (CInt(a(0)) << 8 Or a(1)) And 8191
                    For i = 0 To 15
                        Memory((address + i) And 8191) = a(2 + i)
                    Next
                    Ack()
                Case &H8E       ' clear the memory
                    Take(4)
                    Array.Clear(Memory, 0, Memory.Length)
                    Ack()
                Case &H8F, &H90 ' outputs off, outputs on
                    Take(4)
                    Ack()
                Case &H94       ' store the password, high byte first
                    Dim p = Take(4)
                    Password = (CUInt(p(0)) << 24) Or (CUInt(p(1)) << 16) Or (CUInt(p(2)) << 8) Or p(3)
                    Ack()
            End Select
        Loop
    End Sub

    Function Take(ByVal count As Integer) As Byte()
        Dim data(count - 1) As Byte
        Dim got = 0
        Do While got < count
            Dim n = Input.Read(data, got, count - got)
            If n <= 0 Then End
            got += n
        Loop
        Return data
    End Function

    Sub Ack()
        Reply(&H8A, 0, 0, 0, 0)
    End Sub

    Sub Reply(ByVal ParamArray frame() As Byte)
        Output.Write(frame, 0, frame.Length)
        Output.Flush()
    End Sub
End Module
