' Stand-in for the MSComm serial port ActiveX control (AxMSCommLib.AxMSComm) and for the sign's
' controller at the far end of the line, neither of which can be had here. Every COM port opens;
' port number 0 is refused, as the control refused it.
' Each record written to Output is ':' + hex byte pairs + a checksum (the bytes and the checksum add
' up to 0 modulo 256) + CR; Input gives the controller's reply once. Characters 8-9 hold the code
' and 4-5 the record's number:
' - a write ("A0") is kept under its number, record 00 (the list's header) replacing the whole
'   list, and answered with code "C0";
' - a read ("B0") is answered with the record kept under its number, its "A0" turned into "B0";
' - a record whose checksum doesn't add up, or a read of a record never written, is answered "E0".
' The controller keeps one memory per COM port for the life of the program.

Namespace AxMSCommLib

    Public Class AxMSComm
        Inherits AxStandIn

        Private Shared ReadOnly memories As New Dictionary(Of Short, Dictionary(Of String, String))
        Private reply As String = ""

        Private port As Short

        Public Property CommPort As Short
            Get
                Return port
            End Get
            Set(ByVal value As Short)
                If value < 1 Then Err.Raise(8002, , "Invalid port number")
                port = value
            End Set
        End Property

        Public Property Settings As String

        Public Property PortOpen As Boolean

        Public Sub New()
            Visible = False
        End Sub

        Public ReadOnly Property Input As Object
            Get
                Input = reply
                reply = ""
            End Get
        End Property

        Public WriteOnly Property Output As Object
            Set(ByVal value As Object)
                reply = Answer(CStr(value).TrimStart(":"c).TrimEnd(ControlChars.Cr))
            End Set
        End Property

        ' record: the byte pairs between ':' and CR.
        Private Function Answer(ByVal record As String) As String
            Dim memory As Dictionary(Of String, String) = Nothing
            Dim number As String = record.Substring(2, 2)
            Dim code As String = record.Substring(6, 2)

            If Not memories.TryGetValue(CommPort, memory) Then
                memory = New Dictionary(Of String, String)
                memories(CommPort) = memory
            End If

            If Sum(record) Mod 256 = 0 Then
                If code = "A0" Then
                    If number = "00" Then memory.Clear()
                    memory(number) = record
                    Return Frame("01" & number & "00C0")
                ElseIf code = "B0" AndAlso memory.ContainsKey(number) Then
                    record = memory(number)
                    Return Frame(record.Substring(0, 6) & "B0" & record.Substring(8, record.Length - 10))
                End If
            End If
            Return Frame("01" & number & "00E0")
        End Function

        Private Shared Function Sum(ByVal pairs As String) As Integer
            Dim total As Integer
            For i As Integer = 0 To pairs.Length - 2 Step 2
                total += System.Convert.ToInt32(pairs.Substring(i, 2), 16)
            Next
            Return total
        End Function

        ' ':' + the pairs + the checksum that brings their sum to 0 modulo 256 + CR.
        Private Shared Function Frame(ByVal pairs As String) As String
            Return ":" & pairs & ((256 - Sum(pairs) Mod 256) Mod 256).ToString("X2") & ControlChars.Cr
        End Function

    End Class

End Namespace
