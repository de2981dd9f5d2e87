Imports PELVENIA.Common

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Exercises ParamAcc directly on temporary image files, without a window; FormTests borrows
''' NewImage for its own images.
''' </summary>
Public Class ParamAccTests

    ' A zero-filled image of the three sectors that the read sequence touches.
    Friend Shared Function NewImage() As String
        ' GetTempFileName creates an empty file, which is then filled with 1536 zero bytes, that
        ' is, three 512-byte sectors.
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(path, New Byte(1535) {})
        Return path
    End Function

    <Fact>
    Public Sub SetThenGetParameterGivesBackTheWrittenBlock()
        Dim path As String = NewImage()
        Dim prm As New ParamAcc.Parameter
        ' Unsigned, signed, single-precision and byte fields are all set, so that each kind is
        ' checked on the way back.
        prm.measMode = 2
        prm.interval = 300
        prm.tempFormat = 1
        prm.Limit1_Hi_val2 = -1234
        prm.adjustVal2a = 1.5F
        prm.adjustVal3b = -55
        prm.id.data000 = Asc("Q")
        prm.month = 12

        Assert.Equal(0, ParamAcc.SetParameter(path, prm))
        Dim got As New ParamAcc.Parameter
        ' The image held zeros only, so a successful read proves that the identifier was stamped.
        Assert.Equal(0, ParamAcc.GetParameter(path, got))

        Assert.Equal(CUShort(2), got.measMode)
        Assert.Equal(CUShort(300), got.interval)
        Assert.Equal(CUShort(1), got.tempFormat)
        Assert.Equal(-1234, got.Limit1_Hi_val2)
        Assert.Equal(1.5F, got.adjustVal2a)
        Assert.Equal(CShort(-55), got.adjustVal3b)
        Assert.Equal(CByte(Asc("Q")), got.id.data000)
        Assert.Equal(CByte(12), got.month)
        IO.File.Delete(path)
    End Sub

    <Fact>
    Public Sub GetParameterFailsWithoutIdentifierOrDrive()
        Dim path As String = NewImage()
        Dim prm As New ParamAcc.Parameter
        prm.interval = 77

        ' -10 is the result for a block without the identifier, and prm is left as it was passed
        ' in, with interval still 77.
        Assert.Equal(-10, ParamAcc.GetParameter(path, prm))
        Assert.Equal(CUShort(77), prm.interval)

        ' A missing file makes both calls return a non-zero code; the exact value is not checked.
        Assert.NotEqual(0, ParamAcc.GetParameter(path & ".missing", prm))
        Assert.NotEqual(0, ParamAcc.SetParameter(path & ".missing", prm))
        IO.File.Delete(path)
    End Sub

    <Fact>
    Public Sub CheckParameterRepairsOutOfRangeFields()
        Dim good As New ParamAcc.Parameter
        good.month = 1
        good.day = 1
        good.LcdLuminance = 40
        good.Limit1_Hi_val2 = -99999
        good.Limit2_Lo_val2 = 99999
        ' Limits of -99999 and 99999 are accepted and left unchanged, while 100000 in either
        ' direction is repaired below.
        Assert.True(ParamAcc.CheckParameter(good))
        Assert.Equal(-99999, good.Limit1_Hi_val2)

        Dim bad As ParamAcc.Parameter = good
        bad.measMode = 3
        bad.interval = 4000
        bad.baudRate = 6
        bad.month = 13
        bad.LcdLuminance = 51
        bad.powerSave = 601
        bad.Limit1_Hi_val2 = -100000
        bad.Limit2_Lo_val2 = 100000
        bad.dispOn = 11
        ' CheckParameter returns False and replaces each bad field with a fixed value: for
        ' example, interval 4000 becomes 1, powerSave 601 becomes 0 and LcdLuminance 51 becomes
        ' 40.
        Assert.False(ParamAcc.CheckParameter(bad))
        Assert.Equal(CUShort(0), bad.measMode)
        Assert.Equal(CUShort(1), bad.interval)
        Assert.Equal(CUShort(2), bad.baudRate)
        Assert.Equal(CByte(1), bad.month)
        Assert.Equal(CUShort(40), bad.LcdLuminance)
        Assert.Equal(CUShort(0), bad.powerSave)
        Assert.Equal(0, bad.Limit1_Hi_val2)
        Assert.Equal(0, bad.Limit2_Lo_val2)
        Assert.Equal(CUShort(1), bad.dispOn)

        ' An on/off flag above 1 fails the check but is left as it is.
        Dim flag As ParamAcc.Parameter = good
        flag.Limit2_Hi_val1 = 2
        Assert.False(ParamAcc.CheckParameter(flag))
        Assert.Equal(CUShort(2), flag.Limit2_Hi_val1)
    End Sub

End Class
