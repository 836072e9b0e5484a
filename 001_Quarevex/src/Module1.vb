Imports System.IO.Ports

Module Module1

    Sub Main()
        Dim KeyStrokeOpenPrn, KeyStrokePrn, KeyStrokeClosePrn As String
        Dim CR As Char
        ' CR holds a line feed, not a carriage return, and each command is framed by it on both
        ' sides.
        CR = ControlChars.Lf

        KeyStrokeOpenPrn = CR & "AK5=1" & CR
        KeyStrokePrn = CR & "AK3=1" & CR
        KeyStrokeClosePrn = CR & "AK4=1" & CR
        'Open Port
        Call OutToCOM4(KeyStrokeOpenPrn, False)
        Dim DataRead As String = ""
        Call InFromCOM4(DataRead)
        If DataRead <> "" Then MsgBox(DataRead)
    End Sub
    'set and send the data to COM1 as per interfaced hardware
    Sub OutToCOM4(ByVal serialData As String, ByVal useLineTermination As Boolean)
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
    Sub InFromCOM4(ByVal returnData As String)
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
