Imports System.IO.Ports

Module Module1

    Sub Main()
        Dim KeyStrokeOpenPrn, KeyStrokePrn, KeyStrokeClosePrn As String
        Dim LF As Char
        ' Each command is framed by a line feed on both sides.
        LF = ControlChars.Lf

        KeyStrokeOpenPrn = LF & "AK5=1" & LF
        KeyStrokePrn = LF & "AK3=1" & LF
        KeyStrokeClosePrn = LF & "AK4=1" & LF
        'Open Port
        Call OutToCOM1(KeyStrokeOpenPrn, False)
        Dim DataRead As String = ""
        Call InFromCOM1(DataRead)
        If DataRead <> "" Then MsgBox(DataRead)
    End Sub
    'set and send the data to COM1 as per interfaced hardware
    Sub OutToCOM1(ByVal serialData As String, ByVal useLineTermination As Boolean)
        Dim ComPort As SerialPort = Nothing
        Try
            ' The port settings of 9600 baud, no parity, 8 data bits and one stop bit must match
            ' the attached hardware.
            ComPort = My.Computer.Ports.OpenSerialPort("COM1", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            If useLineTermination Then
                ComPort.WriteLine(serialData)
            Else
                ComPort.Write(serialData)
            End If
            ComPort.Close()
        Catch ex As Exception
            MsgBox("Error writing data to serial port: " & ex.Message)
        Finally
            If Not (ComPort Is Nothing) Then ComPort.Dispose()
            ComPort = Nothing
        End Try
    End Sub
    'read the data from serial port earlier...
    Sub InFromCOM1(ByVal returnData As String)
        Dim ComPort As SerialPort = Nothing
        Try
            ComPort = My.Computer.Ports.OpenSerialPort("COM1", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            ComPort.Close()
        Catch ex As Exception
            MsgBox("Error reading data from serial port: " & ex.Message)
        Finally
            If Not (ComPort Is Nothing) Then ComPort.Dispose()
            ComPort = Nothing
        End Try
    End Sub
End Module
