Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' Load reads the operation flags from frmRAMain and runs an upload or a download over MSComm.
''' Every record is ':' plus hex byte pairs plus a two-digit checksum plus a carriage return.
''' </summary>
Friend Class frmTransfer
    Inherits System.Windows.Forms.Form
	
	' Maximum message length in bytes
    Public Const MAX_MSG_BYTE_LENGTH As Short = 80

	' Maximum message length in characters
    Public Const MAX_MSG_LENGTH As Short = 112
	
	Dim comPort As Byte
	Dim iconPath As String
	
	'=========================================================
	'Function: frmTransfer - Load
	'Purpose: Procedure is executed when program is loaded.
	'=========================================================
	Private Sub frmTransfer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim iCounter As Byte
		
		'***********************************************************************************************************
		'
		'DEFINE CONSTANTS:
		'
		'***********************************************************************************************************
		Const TRUE_FLAG As Boolean = True
		
		'***********************************************************************************************************
		'
		'SET OBJECT DEFAULT PROPERTIES
		'
		'***********************************************************************************************************
        ' Disable the Done button
        cmdDone.Enabled = False

		'Show the form
		Me.Show()
		
		' Find first available communication port
		For iCounter = 0 To 3
			' Indices 0-3 map to COM1-COM4. If none is available, comPort stays 0.
			If frmRAMain.DefInstance.arrComPortStatus(iCounter) = True Then
				comPort = iCounter + 1
				Exit For
			End If
		Next iCounter
		
		' Find computer icon and RAT graphics files
		iconPath = System.IO.Path.Combine(VB6.GetPath, "Graphics") & System.IO.Path.DirectorySeparatorChar
		
		' Determine whether user chose Send Message List or else Receive Message List
		If frmRAMain.DefInstance.callUpload = TRUE_FLAG Then
			' Upload takes precedence if both flags are set.
			UpMsg()
		ElseIf frmRAMain.DefInstance.callDownload = TRUE_FLAG Then 
			DownMsg()
		End If
		
	End Sub
	
	'=========================================================
	'Function: frmTransfer - UpMsg
	'Purpose: Send database message to LED sign
	'=========================================================
	Private Sub UpMsg()
		
		Dim errorCode As Short
        ' msgIndex is a Byte, so this loop cannot count past 255 messages.
        Dim msgIndex As Byte

        'Change form title
        Me.Text = "Send Message List"

        ' Set communication properties and open serial port
        OpenTransmision(comPort)
        ' A port that did not open was handed to TryNextAvailablePort, which has ended the transfer.
        If MSComm.PortOpen = False Then Exit Sub

        ' Send database header
        If dbHeader() = False Then GoTo errorHandler

        ' A "computer" icon is displayed
        Me.picStart.Image = New System.Drawing.Bitmap(Me.iconPath & "Computer.ico")

        ' A "RAT" icon is displayed
        Me.picStop.Image = New System.Drawing.Bitmap(Me.iconPath & "RAT.ico")

        ' The FILECOPY animation is displayed
        PlayFileCopy()

        ' Set the progress bar settings
		SetProgressBar(0, frmRAMain.DefInstance.lstMessages.Items.Count)
		
        ' Parse array and send each message with its corresponding header
		For msgIndex = 1 To frmRAMain.DefInstance.lstMessages.Items.Count
			
            ' Specify the transmision operation
			lblProgressBar.Text = "Sending message " & msgIndex & " from " & frmRAMain.DefInstance.lstMessages.Items.Count & " (" & VB6.Format(pbarCom.Value / pbarCom.Max, "0%") & ")"
			
			' Write message through serial port
            If msgHeader(msgIndex) = False Then
                GoTo errorHandler
            End If
			
            ' Increase progress bar
			pbarCom.Value = msgIndex
			
			'Delay transmision process
			frmLogin.DefInstance.DelayTimer(2)
			
		Next msgIndex
		
		'Specify the transmision has finished
		lblProgressBar.Text = "Successfully sent " & frmRAMain.DefInstance.lstMessages.Items.Count & " messages from " & frmRAMain.DefInstance.lstMessages.Items.Count & " (100%)"
		
		' Clean up
		Call endTransfer()
		
		'Skip "if not error" code
        Exit Sub

        ' Send appropriate error message
errorHandler: 
		' A closed port means the transfer went on, and ended, on the next port.
		If MSComm.PortOpen = True Then Call ComErrorHandler(errorCode)
		
	End Sub
	
	'=========================================================
	'Function: frmTransfer - DownMsg
	'Purpose: Retrieve database message from LED sign
	'=========================================================
	Private Sub DownMsg()
		
		Dim errorCode As Short	
        Dim numMsgs As Byte, intStatus() As Short
        Dim arrStr() As String
        Dim statusArr(1) As String

        'Change form title
        Me.Text = "Receive Message List"

        ' Set communication properties and open serial port
        OpenTransmision(comPort)
        ' A port that did not open was handed to TryNextAvailablePort, which has ended the transfer.
        If MSComm.PortOpen = False Then Exit Sub

        ' Delay transmision process
        frmLogin.DefInstance.DelayTimer(1)

        ' Check if verification bit is set
        If ReadRequest(statusArr) = False Then GoTo errorHandler

        ' The RAT icon is displayed
        Me.picStart.Image = New System.Drawing.Bitmap(Me.iconPath & "RAT.ico")

        ' A computer icon is displayed
        Me.picStop.Image = New System.Drawing.Bitmap(Me.iconPath & "Computer.ico")

        ' The FILECOPY animation is displayed
        PlayFileCopy()

        ' Convert # of messages received to an integer
        numMsgs = CByte(statusArr(0))

        'Set the progress bar settings
		SetProgressBar(0, numMsgs)
		
		'Redimension Array
        ReDim arrStr(numMsgs)
		' The upper bound is numMsgs, so index 0 is spare and messages occupy 1 to numMsgs.
		ReDim intStatus(numMsgs)
		
		'Receive messages
		If ReadMessages(arrStr, intStatus) = False Then GoTo errorHandler
		
		'Convert message binary values to characters
		Call ConvMsgToChar(arrStr)
		
		'Add messages to listbox
		displayArray(arrStr, intStatus)
		
		'Specify the transmision has finished
        lblProgressBar.Text = "Successfully received " & frmRAMain.DefInstance.lstMessages.Items.Count & " messages from " & frmRAMain.DefInstance.lstMessages.Items.Count & " (100%)"
		
		' Clean up
        Call endTransfer()

        ' Skip "if not error" statement
        Exit Sub

        ' Send appropriate error message
errorHandler: 
        ' A closed port means the transfer went on, and ended, on the next port.
        If MSComm.PortOpen = True Then Call ComErrorHandler(errorCode)

    End Sub
	
	'=========================================================
	'Function: frmTransfer - cmdDone
	'Purpose: Close transfer window
	'=========================================================
	Private Sub cmdDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDone.Click
		
		' Bind progress bar to zero
		pbarCom.Value = 0
		
		' Bind icon images to nothing
		picStart.Image = Nothing
		' The images are cleared so the next transfer starts without the previous icons.
		picStop.Image = Nothing
		
		' Reset action variables to false
		frmRAMain.DefInstance.callUpload = False
		' frmTransfer_Load picks the operation from these flags, so both are cleared before the
		' next transfer.
		frmRAMain.DefInstance.callDownload = False
		
		' Enable main form window
		frmRAMain.DefInstance.Enabled = True
		
		' Close MCM transmission window
		Me.Close()
		
	End Sub
	
	'=========================================================
	'Function: frmTransfer - OpenTransmision
	'Purpose: Set communication properties and open the serial port.
	'=========================================================
	Private Sub OpenTransmision(ByRef comPort As Byte)
		
		Const TRUE_FLAG As Boolean = True
		
		' Open serial port
		Try
            ' This comPort is the ByRef parameter, which shadows the field. Load passes the field,
            ' so a port switch made by TryNextAvailablePort also updates the field.
            lblPort.ForeColor = System.Drawing.Color.Blue
            lblPort.Text = "OPENING SERIAL PORT COM " & comPort & "... "

            'Set communication properties
            MSComm.CommPort = comPort
            ' 9600 baud, no parity, 8 data bits, 1 stop bit.
            MSComm.Settings = "9600, N, 8, 1"

            ' open communication port
            MSComm.PortOpen = TRUE_FLAG
			
			' Delay transmision process
			frmLogin.DefInstance.DelayTimer(1)
			
            'Specify the transmision has finished
            lblPort.ForeColor = System.Drawing.Color.Green
            lblPort.Text = "SERIAL PORT COM " & comPort & " OPEN"
        Catch
            ' Send error message
            Call TryNextAvailablePort(comPort)
        End Try
		
	End Sub
	
	'=========================================================
	'Function: frmTransfer - dbHeader
	'Purpose: Write a database header on the LED sign.
	'=========================================================
	Public Function dbHeader() As Boolean
		
		Dim i As Byte
		Dim strMsgLine As String
        Dim numMessages As String
		
        numMessages = strHexFormat(CShort(frmRAMain.DefInstance.lstMessages.Items.Count))

        ' Construct message (6 empty lines)
        strMsgLine = MAX_MSG_BYTE_LENGTH & "0000A0" & numMessages & "000000"

        ' The 5 lines are empty
        For i = 1 To 11
            strMsgLine = strMsgLine & "20"
        Next i

        ' The last line has the message "V"
        strMsgLine = strMsgLine & "56"

        For i = 1 To MAX_MSG_LENGTH
            strMsgLine = strMsgLine & "20"
        Next i

        ' Store opcode and checksum in variable
        strMsgLine = ":" & strMsgLine & CalcChecksum(strMsgLine)

        ' Return the response from SendMessage function
        dbHeader = SendMessage(strMsgLine)
		
	End Function
	
    ' =========================================================
    ' Function: frmTransfer - msgHeader
    ' Purpose: Send the identifier header, which run on the LED
    '          sign upon approximatly every 2 seconds.
    ' =========================================================
    Public Function msgHeader(ByRef Index As Short) As Boolean

        Dim i As Byte
        Dim numLine As String
        Dim msgLen As String
        Dim byteStatus As String
        Dim strMsgLine As String
        Dim strMessage As String

        ' Get message as displayed in receiving listbox
        strMessage = VB6.GetItemString(frmRAMain.DefInstance.lstMessages, Index - 1)

        'Remove message number and trailing dot
        strMessage = trimMsgDot(strMessage)

        ' Format the message to be send in characters, extract message lenght
        Call ConvertString(strMessage, byteStatus, msgLen)

        'Message number
        numLine = strHexFormat(Index)

        'Construct message and fill with empty spaces
        strMsgLine = MAX_MSG_BYTE_LENGTH & numLine & "00A0AA" & msgLen

        ' Status 0 means a single-line message and adds "1000". Otherwise "20" is followed by the
        ' highest non-empty line number, 01-07. ReadMessages later reads this second byte back at
        ' characters 16-17.
        Select Case CByte(byteStatus)
            Case 0
                strMsgLine = strMsgLine & "1000"
            Case Else
                strMsgLine = strMsgLine & "20"

                ' Only statuses 1-7 can come from MultiLineMsg, since ConvertString asks for
                ' exactly seven lines.
                Select Case CByte(byteStatus)
                    Case 1
                        strMsgLine = strMsgLine & "01"
                    Case 2
                        strMsgLine = strMsgLine & "02"
                    Case 3
                        strMsgLine = strMsgLine & "03"
                    Case 4
                        strMsgLine = strMsgLine & "04"
                    Case 5
                        strMsgLine = strMsgLine & "05"
                    Case 6
                        strMsgLine = strMsgLine & "06"
                    Case 7
                        strMsgLine = strMsgLine & "07"
                End Select
        End Select

        ' Write 12 empty character-spaces between line # and message   
        For i = 1 To 12
            strMsgLine = strMsgLine & "20"
        Next i

        'Concatenate message to header
        strMsgLine = strMsgLine & strMessage

        'Add start mark, checksum and end mark
        strMsgLine = ":" & strMsgLine & CalcChecksum(strMsgLine)

        ' Return the response from SendMessage function
        msgHeader = SendMessage(strMsgLine)

    End Function

    '=========================================================
    'Function: frmTransfer - trimMsgDot
    'Purpose: Trim message number and trailing dot
    '=========================================================
    Private Function trimMsgDot(ByRef msg As String) As String

        'Variable definition
        Dim dotPosition As Byte

        ' Locates the dot posistion
        dotPosition = InStr(msg, ".")

        ' Extract everything after the dot and assign it to new variable
        trimMsgDot = Mid(msg, dotPosition + 1)

    End Function

    ' =========================================================
    ' Function: frmTransfer - ConvertString
    ' Purpose: Remove semicolons from message, format message to
    '          send from characters to ASCII format and get
    '          length of message.
    ' =========================================================
    Private Sub ConvertString(ByRef msgToSend As String, ByRef msgStatus As String, ByRef msgLen As String)

        Dim i As Byte
        Dim strMessage As String
        Dim sendString As String
        ' Seven lines of 16 characters fill MAX_MSG_LENGTH exactly (7 × 16 = 112).
        Dim savedStatus As Byte

        '==========================================================================
        'CHECK MESSAGE FOR MULTIPLE LINES
        '==========================================================================
        If InStr(msgToSend, ";") = 0 Then
            '***********************************
            'PROCEDURE WHEN MESSAGE HAS ONE LINE
            '***********************************

            'Fill message with empty spaces
            strMessage = Space(MAX_MSG_LENGTH)
            ' The reported length is the real text length, while the padded body is always 112
            ' characters.
            msgLen = strHexFormat(CShort(Len(msgToSend)))
            ' The Mid statement never lengthens strMessage, so text longer than 112 characters is
            ' cut to 112.
            Mid(strMessage, 1) = msgToSend
            sendString = strMessage
            msgStatus = 0
            'End "if not multiple line" statement
        Else
            '***********************************
            'PROCEDURE WHEN MESSAGE HAS MULTIPLE LINES
            '***********************************
            For i = 1 To 7
                'Identify message lines
                sendString = sendString & MultiLineMsg(msgToSend, savedStatus, i)
            Next

            ' message length
            msgLen = Hex(MAX_MSG_LENGTH)
            ' A multi-line message always reports the full length Hex(112) = "70". Its status is
            ' the index of the last non-empty line, or 0 if every line is empty, and 0 is then
            ' sent as a single-line message.
            msgStatus = CStr(savedStatus)
        End If

        '*****************************************
        'CONVERT MESSAGE LINES TO ASCII
        '*****************************************
        'Clear display message string
        msgToSend = ""

        'Convert characters to hex and read message length
        For i = 1 To Len(sendString)
            ' Each character becomes its code in hex. The byte-pair parsing downstream assumes
            ' each code gives exactly two digits, &H10 to &HFF.
            msgToSend = msgToSend & Hex(Asc(Mid(sendString, i, 1)))
        Next 'End mesaage lines conversion

        'End convert string 'to hex' sub-procedure
    End Sub

    '========================================================================
    'Function: frmTransfer - MultiLineMsg
    'Purpose: Returns messages with no semicolon and stores individual message
    '         lines in separate variables.
    '========================================================================
    Private Function MultiLineMsg(ByRef msgToSend As String, ByRef status As Short, ByRef Index As Short) As String

        Dim msgLine As String
        Dim msg As String
        Dim semiColonPos As Byte

        'Display message until first semicolon
        semiColonPos = InStr(msgToSend, ";")

        'Stores the first message line to send
        If semiColonPos <> 0 Then
            msgLine = Mid(msgToSend, 1, semiColonPos - 1)
        Else
            msgLine = msgToSend
            ' This is the last part, so no text is left for the lines after it.
            msgToSend = ""
        End If

        If Len(msgLine) <> 0 Then
            ' Status is only raised for non-empty lines, so after seven calls it holds the highest
            ' non-empty line index.
            status = Index
        End If

        'Call subroutine to clear message
        msg = Space(16)
        ' Each line is padded with spaces or cut to 16 characters, keeping every line at a fixed
        ' offset.
        Mid(msg, 1) = msgLine

        'Erase converted message line from the global variable
        msgToSend = VB.Right(msgToSend, Len(msgToSend) - semiColonPos)

        'Return converted message line to sending function
        MultiLineMsg = msg

        'End convert multiple lines subroutine
    End Function

    '==========================================================================
    'Function: frmTransfer - sendMessage
    'Purpose: Send individual messages
    '==========================================================================
    Private Function SendMessage(ByRef msg As String) As Boolean

        Dim status As String
        Dim i As Byte
        Dim rtnValue As Boolean

        'Send complete string + carriage return.
        MSComm.Output = msg & vbCr

        ' Wait to get a response (2 ms) 
        frmLogin.DefInstance.DelayTimer(1)

        ' Read the response
        status = Mid(MSComm.Input, 8, 2)
        ' Characters 8-9 of the reply hold its command code, the same position as the command byte
        ' in the sent record. An empty reply closes this port and restarts the operation on the
        ' next available one, and this record is not sent again.
        Select Case status
            Case ""
                MSComm.PortOpen = False
                TryNextAvailablePort(comPort)
                Exit Function
        End Select

        ' Lazo de espera mientras la respuesta no sea el código de OK
        Do While i < 3
            ' Si obtenemos un OK enviamos el siguiente código de acción
            If status = "C0" Then
                ' Only "C0" counts as acknowledged. Otherwise the record is resent up to three
                ' times and False is returned.
                rtnValue = True
                Exit Do
            Else
                MSComm.Output = msg & vbCr

                ' Esperamos un tiempo prudente para obtener la respuesta
                ' (2 ms)
                frmLogin.DefInstance.DelayTimer(2)

                ' Leemos la respuesta
                status = Mid(MSComm.Input, 8, 2)

                ' Incrementamos el contador de intentos
                i = i + 1

                ' Cuando llegue a tres, sólo mando un mensaje de advertencia
                If i = 3 Then
                    rtnValue = False
                End If
            End If
        Loop

        ' Devuelve el valor a la función
        SendMessage = rtnValue

        ' Fin de la subrutina SendMessage
    End Function
	
	'=========================================================
	' Procedimiento: frmTransfer - ReadRequest
	' Propósito: Devuelve el estatus del LED
	'			
	'=========================================================
	Public Function ReadRequest(ByRef arrStatus() As String) As Boolean
		
		Dim i As Byte
		Dim Datos As String
		Dim checksum As String
		' The checksum here is precomputed with CalcChecksum's rule. 01+00+00+B0+10 = C1, and
		' 100-C1 = 3F.
		Const ReadStatus As String = ":010000B0103F" & vbCr
		Dim rtnValue As Boolean
		
		' Envía al LED el comando de solicitud del verificador
		MSComm.Output = ReadStatus
		
		' Threshold 2 bit time
		frmLogin.DefInstance.DelayTimer(1)
		
		' Lee el verificador. Debe ser algo como ":0B01AAFE"
		Datos = CStr(MSComm.Input)
		
		If Datos = "" Then
			MSComm.PortOpen = False
			TryNextAvailablePort(comPort)
			Exit Function
		End If
		
CheckReply:
		' This drops the last received character, the carriage return. The checksum then covers
		' everything between the ':' and the final two characters, which are the received
		' checksum.
		Datos = VB.Left(Datos, Len(Datos) - 1)
		
		' Calcula el checksum
		checksum = CalcChecksum(Mid(Datos, 2, Len(Datos) - 3))
		
		' A reply whose checksum does not match leaves rtnValue False without a message box.
		If checksum = VB.Right(Datos, 2) Then
			
			' Si recibió la 'B0'
			If Mid(Datos, 8, 2) = "B0" Then
				
				' Extrae el mensaje
				If Mid(Datos, 40, 2) = "56" Then
					' These offsets match the header dbHeader writes, shifted by the ':'. Its
					' message count lands at characters 10-11 and its "56" byte, after "80",
					' "0000A0", the count, "000000" and eleven "20" pairs, lands at 40-41.
					rtnValue = True
					' The count is converted to decimal text because DownMsg reads it with CByte.
					arrStatus(0) = Mid(Datos, 10, 2)
					arrStatus(0) = convHexDec(arrStatus(0))
				Else
					MsgBox("Bad Message Signature!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Transmision Error")
					rtnValue = False
				End If
				
			Else
				' Up to three more status requests are made. A reply with the "B0" code is then
				' checked from the start, as the first one was.
				Do While i <= 2
					If Mid(Datos, 8, 2) = "B0" Then 'Se acepta el mensaje
						rtnValue = True
						GoTo CheckReply
					Else
						' Volvemos a interrogar al LED
						' Envia el comando de revisar ESTATUS
						MSComm.Output = ReadStatus
						
						' Threshold 2 bit time
						frmLogin.DefInstance.DelayTimer(1)
						
						' Lee la respuesta
						Datos = CStr(MSComm.Input)
						
						' Incrementamos el contador de intentos
						i = i + 1
						
						' Cuando llegue a tres, sólo manda un mensaje de advertencia
						If i = 3 Then
							MsgBox("Communication Error " & Mid(Datos, 8, 2), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Communication Error")
							rtnValue = False
						End If
					End If
				Loop 
			End If
		End If
		
		' Devuelve el valor a la función
		ReadRequest = rtnValue
		
	End Function
	
    '=========================================================
    ' Procedimiento: frmTransfer - readMessage
    ' Propósito: 
    '			
    '=========================================================
    Public Function ReadMessages(ByRef arrMsg() As String, ByRef intStatus() As Short) As Boolean

        Dim i As Byte
        Dim rtnValue As Boolean
        Dim checksum As String
        Dim messageNumber As String
        Dim readMessage As String
        Dim inputStr As String
        ' DownMsg sizes arrMsg to numMsgs + 1. Slot 0 is unused and messages fill 1 to UBound.
        Dim byteMsgNumber As Byte

        ' With no message to read, the read has succeeded.
        rtnValue = True

        ' Read messages
        For byteMsgNumber = 1 To UBound(arrMsg)

            ' Visualize the progress
            lblProgressBar.Text = "Receive message " & byteMsgNumber & " from " & UBound(arrMsg) & " (" & VB6.Format((byteMsgNumber - 1) / UBound(arrMsg), "0%") & ")"

            ' Extract message number
            messageNumber = strHexFormat(byteMsgNumber)

            ' Format read message order
            readMessage = "01" & messageNumber & "00B080"

            ' Add footer to order and end transmission with carriage return
            readMessage = ":" & readMessage & CalcChecksum(readMessage) & vbCr

            ' Read data being received
            MSComm.Output = readMessage

            ' Delay data reception
            frmLogin.DefInstance.DelayTimer(1)

            ' Receive data and store it in array
            inputStr = CStr(MSComm.Input)

CheckReply:
            ' Validate input is not empty
            If inputStr = "" Then
                MsgBox("No data received. Please check connection.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Connection Error")
                rtnValue = False
                Exit For
            End If

            ' This strips the trailing carriage return before the checksum is checked.
            inputStr = VB.Left(inputStr, Len(inputStr) - 1)

            ' Calculate the checksum
            checksum = CalcChecksum(Mid(inputStr, 2, Len(inputStr) - 3))

            ' Compare calculated checksum to received checksum
            If checksum = VB.Right(inputStr, 2) Then

                ' Accept message if code is found in command string
                If Mid(inputStr, 8, 2) = "B0" Then

                    ' The message number in the reply must equal the one requested.
                    If CShort(convHexDec(Mid(inputStr, 4, 2))) = byteMsgNumber Then
                        If Mid(inputStr, 10, 2) = "AA" Then

                            ' Increase progress bar
                            pbarCom.Value = byteMsgNumber

                            rtnValue = True
                            ' The offsets mirror the record msgHeader writes, shifted by one for
                            ' the leading ':'. The message number sits at 4-5, "AA" at 10-11, the
                            ' line status at 16-17, and the text starts at 42 and runs for 112
                            ' bytes (224 hex digits).
                            arrMsg(byteMsgNumber) = Mid(inputStr, 42, MAX_MSG_LENGTH * 2)
                            ' The status characters are decimal digits ("00"-"07"), so CByte reads
                            ' them directly.
                            intStatus(byteMsgNumber) = CByte(Mid(inputStr, 16, 2))
                        Else
                            MsgBox("Bad Message Signature!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Transmision Error")
                            rtnValue = False
                            Exit For
                        End If
                    Else
                        MsgBox("Returned Message Number doesn't match!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Transmision Error")
                        rtnValue = False
                        Exit For
                    End If
                Else
                    ' Up to three re-requests are made. A reply with the "B0" code is then checked
                    ' from the start, as the first one was, and stored.
                    Do While i <= 2
                        If Mid(inputStr, 8, 2) = "B0" Then
                            ' Continue the transmision
                            rtnValue = True
                            GoTo CheckReply
                        Else
                            ' Interrogate again the controller
                            MSComm.Output = readMessage

                            ' Threshold 2 bit time
                            frmLogin.DefInstance.DelayTimer(1)

                            inputStr = CStr(MSComm.Input)

                            i = i + 1
                            If i = 3 Then
                                MsgBox("Comunication Error " & Mid(inputStr, 8, 2), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Communication Error")
                                rtnValue = False
                                Exit For
                            End If
                        End If
                    Loop
                End If
            Else
                ' A corrupted reply ends the read as failed.
                rtnValue = False
                Exit For
            End If

        Next byteMsgNumber

        ' Return value
        ReadMessages = rtnValue
    End Function
	
	'=========================================================
	'Function: frmTransfer - StrHexFormat
	'Purpose: Formats hexadecimal strings appending a 0.
	'=========================================================
	Private Function strHexFormat(ByRef num As Short) As String
		
		' This pads to two digits: 10 gives "0A" and 200 gives "C8". Values above 255 give three
		' or more digits.
		If num >= 0 And num < 16 Then
			strHexFormat = "0" & Hex(num)
		Else
			strHexFormat = Hex(num)
		End If
		
	End Function
	
	'===================================================================
	'Function: frmTransfer - ConvMsgToChar
	'Purpose: Convert binary values to characters
	'===================================================================
    Public Sub ConvMsgToChar(ByRef arrMsg() As String)

        Dim i, j As Byte
        Dim strChar As String
        Dim strChar2 As String

        ' Slot 0 is skipped, matching ReadMessages.
        For i = 1 To UBound(arrMsg)
            strChar = ""
            ' Each pair of hex digits becomes one character, so "4142" becomes "AB".
            For j = 1 To Len(arrMsg(i)) Step 2
                strChar2 = Mid(arrMsg(i), j, 2)
                strChar = strChar & convAscChar(strChar2)
            Next j
            arrMsg(i) = strChar
        Next i

    End Sub
	
	'===================================================================
	'Function: frmTransfer - displayArray
	'Purpose: Display serial port transmision on the listbox
	'===================================================================
    Public Sub displayArray(ByRef arrMsg() As String, ByRef intStatus() As Short)

        Dim i As Byte

        For i = 1 To UBound(arrMsg)
            ' Status 0 restores the single-line text. Otherwise the 112 characters are split into
            ' seven 16-character lines joined by ";". This rebuilds the "n.text" form that
            ' trimMsgDot strips before sending.
            If intStatus(i) = 0 Then
                VB6.SetItemString(frmRAMain.DefInstance.lstMessages, i - 1, i & "." & RTrim(arrMsg(i)))
            Else
                VB6.SetItemString(frmRAMain.DefInstance.lstMessages, i - 1, i & "." & RTrim(VB.Left(arrMsg(i), 16)) & ";" & _
                                                                  RTrim(Mid(arrMsg(i), 17, 16)) & ";" & _
                                                                  RTrim(Mid(arrMsg(i), 33, 16)) & ";" & _
                                                                  RTrim(Mid(arrMsg(i), 49, 16)) & ";" & _
                                                                  RTrim(Mid(arrMsg(i), 65, 16)) & ";" & _
                                                                  RTrim(Mid(arrMsg(i), 81, 16)) & ";" & _
                                                                  RTrim(Mid(arrMsg(i), 97, 16)))
            End If
        Next i

        ' Used in other forms
        frmRAMain.DefInstance.openFlag = True

    End Sub
	
	
	'=========================================================
	'Function: frmTransfer - CalcChecksum
	'Purpose: Calculates the checksum to send to the LED sign
	'=========================================================
	Private Function CalcChecksum(ByRef msgString As String) As String
		
		Dim i As Short
		Dim CheckSum As String
		
		For i = 1 To Len(msgString) Step 2
			CheckSum = Hex(Val("&H" & CheckSum) + Val("&H" & Mid(msgString, i, 2)))
		Next i
		
		' This is a string comparison, not a numeric one. Right keeps the last two hex digits of a
		' three-digit sum, so the sum is taken modulo 256. A one- or two-digit sum comes through
		' unchanged.
		If CheckSum >= Hex(256) Then
			CheckSum = VB.Right(CheckSum, 2)
		End If
		
		' The result is the two's-complement byte, so adding it to the byte sum gives 0 modulo 256.
		' For example, a sum of C1 gives 3F.
		CheckSum = Hex(&H100 - Val("&H" & CheckSum))
		
		' A zero sum gives 256 - 0 = "100", which must be sent as the single byte "00".
		If CheckSum = "100" Then
			CheckSum = "00"
		End If
		
		' Single-digit results are padded so the checksum is always exactly two hex characters.
		If Len(CheckSum) <= 1 Then
			CheckSum = "0" & CheckSum
		End If
		
		CalcChecksum = CheckSum
		
	End Function
	
	Private Sub endTransfer()
		
		'Enable "Done" button
		cmdDone.Enabled = True
		
		'Focus "Done" button
		cmdDone.Focus()
		
		'Closes the animation clip
		anmCopyMsg.AutoPlay = False
		' This stops the clip opened by PlayFileCopy.
		anmCopyMsg.Close()
		
		'Receives status information from form
        lblProgressBar.ForeColor = System.Drawing.Color.Green
		
		'Closing port
        lblPort.ForeColor = System.Drawing.Color.Blue
        ' The closing state is shown and the delay waits before the port is actually closed.
        lblPort.Text = "SERIAL PORT COM " & comPort & " CLOSING..."
		
		' Delay transmision process
		frmLogin.DefInstance.DelayTimer(1)
		
		' Close communication port
		MSComm.PortOpen = False
		
        lblPort.ForeColor = System.Drawing.Color.Red
        lblPort.Text = "SERIAL PORT COM " & comPort & " CLOSED"
		
	End Sub
	
	'=========================================================
	'Function: frmTransfer - convHexDec
	'Purpose: Converts hex values to decimal values
	'=========================================================
	Private Function convHexDec(ByRef numHex As String) As String
		
		Dim valDecimo As String
		
		valDecimo = HexDec(VB.Right(numHex, 1))
		' Only the low digit goes through HexDec. The high digit is read with CByte, so it must be
		' 0-9. For example, "1A" gives 1 × 16 + 10 = 26.
		convHexDec = CStr(CByte(VB.Left(numHex, 1)) * 16 + CByte(valDecimo))
		
	End Function
	
	'=========================================================
	'Function: frmTransfer - convAscChar
	'Purpose: Converts hex numbers to char
	'=========================================================
	Private Function convAscChar(ByRef numHex As String) As String
		
		Dim valDecimo As String
		
		valDecimo = HexDec(VB.Right(numHex, 1))
		' This follows the same rule as convHexDec but returns the character. For example, "56"
		' gives Chr(86).
		convAscChar = Chr(CByte(VB.Left(numHex, 1)) * 16 + CByte(valDecimo))
		
	End Function
	
	'=========================================================
	'Function: frmTransfer - HexDec
	'Purpose: Convert HEXADECIMAL numbers
	'=========================================================
	Private Function HexDec(ByRef num As String) As String
		
		' Only uppercase letters are mapped, which is what Hex produces. Digits pass through
		' unchanged.
		Select Case num
			Case "A" : num = 10
			Case "B" : num = 11
			Case "C" : num = 12
			Case "D" : num = 13
			Case "E" : num = 14
			Case "F" : num = 15
		End Select
		
		HexDec = num
		
	End Function
	
	'=========================================================
	'Function: frmTransfer - NoAvailablePorts
	'Purpose: The allowed communication ports are not avalible
	'=========================================================
    Private Sub NoAvailablePorts()

        ' Change form title
        Me.Text = "Communication Error"

        ' Done was disabled in Load, so it is enabled here to let the window be closed.
        cmdDone.Enabled = True

        ' Focus "Done" button
        cmdDone.Focus()

        ' Closes the animation clip
        anmCopyMsg.AutoPlay = False
        anmCopyMsg.Close()

        ' Hides output status information from form
        pbarCom.Visible = False
        lblProgressBar.Text = ""

        lblPort.ForeColor = System.Drawing.Color.Red
        lblPort.Text = "There is no connection between controller and LED sign!"

        ' Closing port
        MSComm.PortOpen = False

    End Sub
	
	'=========================================================
	'Function: frmTransfer - ComErrorHandler
	'Purpose: A record was not acknowledged or a reply was bad
	'=========================================================
    Private Sub ComErrorHandler(ByRef errorCode As Short)

        ' Change form title
        Me.Text = "Communication Error"

        ' Enable "Done" button, so that the window can be closed
        cmdDone.Enabled = True
        cmdDone.Focus()

        ' Closes the animation clip
        anmCopyMsg.AutoPlay = False
        anmCopyMsg.Close()

        lblProgressBar.ForeColor = System.Drawing.Color.Red
        lblProgressBar.Text = "The transfer has failed!"

        ' Close communication port
        MSComm.PortOpen = False

        lblPort.ForeColor = System.Drawing.Color.Red
        lblPort.Text = "SERIAL PORT COM " & comPort & " CLOSED"

    End Sub
	
	'=========================================================
	'Function: frmTransfer - TryNextAvailablePort
	'Purpose: Try to open communication in other avalible port
	'=========================================================
    Private Sub TryNextAvailablePort(ByRef comPort As Byte)

        Dim iCounter As Byte

		Const TRUE_FLAG As Boolean = True
		
		' Find first available comm port (other than the one that failed initially)
		For iCounter = comPort To 3
			
			' Find next available port
			If frmRAMain.DefInstance.arrComPortStatus(iCounter) = True Then
				
				' Rebind string variable
				comPort = iCounter + 1
				
				' Call this routine if it is the action being performed
                If frmRAMain.DefInstance.callDownload = TRUE_FLAG Then
                ' The whole operation is restarted on the new port, nested inside the call that
                ' failed.
                DownMsg()
				ElseIf frmRAMain.DefInstance.callUpload = TRUE_FLAG Then 
					UpMsg()
				End If
				
				' Exit loop
				Exit For
			End If
		Next iCounter
		
		' No defined communication ports are available
		If iCounter = 4 Then
			Call NoAvailablePorts()
		End If
		
	End Sub
	
	'=========================================================
	'Function: frmTransfer - setProgressBar
	'Purpose: Set progress bar propierties
	'=========================================================
    Private Sub SetProgressBar(ByVal min As Object, ByVal max As Object)

        'Blank progress bar
        pbarCom.Min = min

        'Set maximum value gauge
        pbarCom.Max = max

        'Give initial value to progress bar
        pbarCom.Value = pbarCom.Min

    End Sub
	
	'=========================================================
	'Function: frmTransfer - playFileCopy
	'Purpose: Open file copy animation and visualize it
	'=========================================================
	Private Sub PlayFileCopy()
		
		' This uses the same Graphics folder under the application path as iconPath.
		anmCopyMsg.Open(Compatibility.VB6.GetPath & "\Graphics\FILECOPY.avi")
		anmCopyMsg.AutoPlay = True
		
	End Sub
End Class
