Imports System.Drawing.Text
Imports System.Runtime.InteropServices

Module CustomFont
    Dim _pfc As PrivateFontCollection = Nothing
    ''' <summary>
    ''' The font loads from resources on the first call only. Each call returns a new Font, which
    ''' the caller owns and disposes.
    ''' </summary>
    Public ReadOnly Property GetInstance(ByVal Size As Single, ByVal style As FontStyle) As Font
        Get
            If _pfc Is Nothing Then
                LoadFont()
            End If
            Return New Font(_pfc.Families(0), Size, style)
        End Get
    End Property

    Private Sub LoadFont()
        Try
            _pfc = New PrivateFontCollection()
            ' AddMemoryFont takes a pointer and a length, so the resource bytes are copied into
            ' unmanaged memory first. The collection reads the font from that memory for as long
            ' as it is used, so the memory stays allocated.
            Dim fontMemPointer As IntPtr = Marshal.AllocCoTaskMem(My.Resources.SEVEN_SEG_LORROVIA.Length)
            Marshal.Copy(My.Resources.SEVEN_SEG_LORROVIA, 0, fontMemPointer, My.Resources.SEVEN_SEG_LORROVIA.Length)
            _pfc.AddMemoryFont(fontMemPointer, My.Resources.SEVEN_SEG_LORROVIA.Length)
        Catch ex As Exception
        End Try
    End Sub
End Module
