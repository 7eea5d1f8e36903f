''' <summary>
''' Holds one logger file's header: its dates, logger identity, firmware and format versions, and
''' the calibration and setup values that ImportFromRawData reads in file order. DataFormatVer
''' selects the record size and layout for the rest of the file. The defaults (offsets 0, slopes 1,
''' direction 1, pulses 1, chart range 2) apply until a file is read. Each decoded record holds a
''' reference to one shared instance.
''' </summary>
Public Class CLogDataHeader
    Public ID As Integer
    Public DataDate As DateTime
    Public FileDate As DateTime
    Public ImportDate As DateTime
    Public FileName As String
    Public LoggerID As Integer
    Public LoggerFirmVer As UShort
    Public DataFormatVer As UShort
    Public AX0G As Short = 0
    Public AX1GP As Short ' lsb/G plus
    Public AX1GM As Short ' lsb/G minus
    Public AY0G As Short = 0
    Public AY1GP As Short ' lsb/G plus
    Public AY1GM As Short ' lsb/G minus
    Public AZ0G As Short = 0
    Public AZ1GP As Short ' lsb/G plus
    Public AZ1GM As Short ' lsb/G minus
    Public BattOffset As Double = 0
    Public BattSlope As Double = 1
    Public Temp1Offset As Double = 0
    Public Temp1Slope As Double = 1
    Public Temp2Offset As Double = 0
    Public Temp2Slope As Double = 1
    Public CurrentOffset As Double = 0
    Public CurrentSlope As Double = 1
    Public LoggerMountedDirection As Integer = 1
    Public NumberOfPulsesPerRevolution As Integer = 1
    Public STNeutral As Integer
    Public STLeft As Integer
    Public STRight As Integer
    Public THNeutral As Integer
    Public THHi As Integer
    Public THBreak As Integer
    Public AccChartRange As Integer = 2 '2=±2G 3=±3G
End Class
