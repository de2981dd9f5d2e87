' Stand-in for the data logger, which this machine lacks: makes a logger image, three zeroed
' 512-byte sectors holding a factory-fresh settings block written through the program's own
' Common.ParamAcc.SetParameter and Common.DiskIo. Usage: MakeLogger <image file>
Imports PELVENIA.Common

Module MakeLogger

    Function Main(ByVal args() As String) As Integer
        Dim prm As New ParamAcc.Parameter
        Dim today As DateTime = DateTime.Now

        IO.File.WriteAllBytes(args(0), New Byte(3 * 512 - 1) {})

        prm.measMode = 0
        prm.interval = 60
        prm.dispItem1 = 0
        prm.dispItem2 = 1
        prm.baudRate = 2
        prm.powerSave = 60
        prm.year = CByte(today.Year - 2000)
        prm.month = CByte(today.Month)
        prm.day = CByte(today.Day)
        prm.hour = CByte(today.Hour)
        prm.min = CByte(today.Minute)
        prm.sec = CByte(today.Second)
        prm.LcdLuminance = 40
        prm.dispOn = 1
        prm.adjustVal1a = 1
        prm.adjustVal2a = 1
        prm.adjustVal3a = 1
        prm.adjustVal4a = 1
        PutText(prm.id, "00000000")
        PutText(prm.serialNumber, "A0000001")
        PutText(prm.makerName, "MAKER")
        PutText(prm.modelName, "MODEL")

        Return ParamAcc.SetParameter(args(0), prm)
    End Function

    Private Sub PutText(ByRef field As ParamAcc._10BYTE, ByVal s As String)
        Dim b(9) As Byte
        System.Text.Encoding.ASCII.GetBytes(s, 0, s.Length, b, 0)
        field.data000 = b(0) : field.data001 = b(1) : field.data002 = b(2) : field.data003 = b(3)
        field.data004 = b(4) : field.data005 = b(5) : field.data006 = b(6) : field.data007 = b(7)
    End Sub

End Module
