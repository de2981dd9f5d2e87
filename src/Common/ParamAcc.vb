' Reads and writes a 512-byte settings block on a drive, mapping it to and from the Parameter
' structure, whose explicit byte offsets fix where each setting sits in the block. GetParameter
' and SetParameter follow one pattern: open the drive, lock the volume, and run the same ten
' DiskRead calls in a fixed order. GetParameter then decodes the buffer through BufferToParameter;
' SetParameter instead encodes Param through ParameterToBuffer and writes 512 bytes back. Each
' step's Integer result counts as failure when nonzero, and GoTo labels release a lock that was
' taken and close the drive on every path. The 16-byte Identifier guards the block: decoding
' refuses a buffer without it, and encoding stamps it over the first 16 bytes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System

Namespace Common
''' <summary>
''' Module members are shared, so they exist once per process and are callable without
''' qualification. Identifier, declared with Dim, is private to the module, while the two
''' serial-number strings are public module-level state.
''' </summary>
Module ParamAcc
    '構造体
    '4Byte
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1, Size:=4)>
    Public Structure _4BYTE
        ''' <summary>
        ''' Explicit layout with Pack 1 and Size 4 puts one Byte at each offset 0..3, so the type is
        ''' exactly four contiguous bytes with no padding. Separate Byte fields are used because an
        ''' array field in a structure is a reference and would not occupy the bytes inline.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(0)> Public data000 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(1)> Public data001 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(2)> Public data002 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(3)> Public data003 As Byte

    End Structure

    '9Byte
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1, Size:=9)>
    Public Structure _9BYTE
        ''' <summary>
        ''' Same pattern as _4BYTE, stretched to nine bytes at offsets 0..8. If a field is added or
        ''' removed, the declared Size of 9 must still equal the highest offset plus one.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(0)> Public data000 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(1)> Public data001 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(2)> Public data002 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(3)> Public data003 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(4)> Public data004 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(5)> Public data005 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(6)> Public data006 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(7)> Public data007 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(8)> Public data008 As Byte

    End Structure

    '10Byte
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1, Size:=10)>
    Public Structure _10BYTE
        ''' <summary>
        ''' Ten inline bytes, used by Parameter for id, serialNumber, makerName and modelName.
        ''' Resizing this type moves no offsets automatically and would overlap neighbouring fields:
        ''' serialNumber at 200 already runs to 209, just before makerName at 210.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(0)> Public data000 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(1)> Public data001 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(2)> Public data002 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(3)> Public data003 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(4)> Public data004 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(5)> Public data005 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(6)> Public data006 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(7)> Public data007 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(8)> Public data008 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(9)> Public data009 As Byte

    End Structure

    '16Byte
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1, Size:=16)>
    Public Structure DATAID
        ''' <summary>
        ''' Sixteen bytes, the same length as Identifier. As Parameter.dataId at offset 0, it covers
        ''' exactly the bytes that BufferToParameter compares and ParameterToBuffer overwrites.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(0)> Public data000 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(1)> Public data001 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(2)> Public data002 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(3)> Public data003 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(4)> Public data004 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(5)> Public data005 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(6)> Public data006 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(7)> Public data007 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(8)> Public data008 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(9)> Public data009 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(10)> Public data010 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(11)> Public data011 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(12)> Public data012 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(13)> Public data013 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(14)> Public data014 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(15)> Public data015 As Byte

    End Structure

    ''' <summary>
    ''' Thirty-two inline bytes, placed at Parameter offset 402 and ending at 433, so that padding3
    ''' can start at 434.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1, Size:=32)>
    Public Structure FILENAME
        <Runtime.InteropServices.FieldOffsetAttribute(0)> Public data000 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(1)> Public data001 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(2)> Public data002 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(3)> Public data003 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(4)> Public data004 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(5)> Public data005 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(6)> Public data006 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(7)> Public data007 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(8)> Public data008 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(9)> Public data009 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(10)> Public data010 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(11)> Public data011 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(12)> Public data012 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(13)> Public data013 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(14)> Public data014 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(15)> Public data015 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(16)> Public data016 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(17)> Public data017 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(18)> Public data018 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(19)> Public data019 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(20)> Public data020 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(21)> Public data021 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(22)> Public data022 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(23)> Public data023 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(24)> Public data024 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(25)> Public data025 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(26)> Public data026 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(27)> Public data027 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(28)> Public data028 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(29)> Public data029 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(30)> Public data030 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(31)> Public data031 As Byte

    End Structure

    '116Byte
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1, Size:=116)>
    Public Structure PAD1
        ''' <summary>
        ''' Covers Parameter offsets 84 through 199, the gap between Limit2_Lo_val2 (80..83) and
        ''' serialNumber at 200. These bytes are decoded into Param and re-encoded from it like any
        ''' other field, so they survive a GetParameter then SetParameter round trip unless the
        ''' caller edits them.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(0)> Public data000 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(1)> Public data001 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(2)> Public data002 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(3)> Public data003 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(4)> Public data004 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(5)> Public data005 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(6)> Public data006 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(7)> Public data007 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(8)> Public data008 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(9)> Public data009 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(10)> Public data010 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(11)> Public data011 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(12)> Public data012 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(13)> Public data013 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(14)> Public data014 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(15)> Public data015 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(16)> Public data016 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(17)> Public data017 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(18)> Public data018 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(19)> Public data019 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(20)> Public data020 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(21)> Public data021 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(22)> Public data022 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(23)> Public data023 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(24)> Public data024 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(25)> Public data025 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(26)> Public data026 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(27)> Public data027 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(28)> Public data028 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(29)> Public data029 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(30)> Public data030 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(31)> Public data031 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(32)> Public data032 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(33)> Public data033 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(34)> Public data034 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(35)> Public data035 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(36)> Public data036 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(37)> Public data037 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(38)> Public data038 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(39)> Public data039 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(40)> Public data040 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(41)> Public data041 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(42)> Public data042 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(43)> Public data043 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(44)> Public data044 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(45)> Public data045 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(46)> Public data046 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(47)> Public data047 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(48)> Public data048 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(49)> Public data049 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(50)> Public data050 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(51)> Public data051 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(52)> Public data052 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(53)> Public data053 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(54)> Public data054 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(55)> Public data055 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(56)> Public data056 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(57)> Public data057 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(58)> Public data058 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(59)> Public data059 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(60)> Public data060 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(61)> Public data061 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(62)> Public data062 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(63)> Public data063 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(64)> Public data064 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(65)> Public data065 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(66)> Public data066 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(67)> Public data067 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(68)> Public data068 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(69)> Public data069 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(70)> Public data070 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(71)> Public data071 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(72)> Public data072 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(73)> Public data073 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(74)> Public data074 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(75)> Public data075 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(76)> Public data076 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(77)> Public data077 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(78)> Public data078 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(79)> Public data079 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(80)> Public data080 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(81)> Public data081 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(82)> Public data082 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(83)> Public data083 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(84)> Public data084 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(85)> Public data085 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(86)> Public data086 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(87)> Public data087 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(88)> Public data088 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(89)> Public data089 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(90)> Public data090 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(91)> Public data091 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(92)> Public data092 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(93)> Public data093 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(94)> Public data094 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(95)> Public data095 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(96)> Public data096 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(97)> Public data097 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(98)> Public data098 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(99)> Public data099 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(100)> Public data100 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(101)> Public data101 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(102)> Public data102 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(103)> Public data103 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(104)> Public data104 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(105)> Public data105 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(106)> Public data106 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(107)> Public data107 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(108)> Public data108 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(109)> Public data109 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(110)> Public data110 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(111)> Public data111 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(112)> Public data112 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(113)> Public data113 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(114)> Public data114 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(115)> Public data115 As Byte

    End Structure

    '140Byte
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1, Size:=140)>
    Public Structure PAD2
        ''' <summary>
        ''' Covers offsets 260..399, the gap between adjustVal4b (258..259) and dispForm at 400, and
        ''' is carried through a round trip the same way as padding1.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(0)> Public data000 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(1)> Public data001 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(2)> Public data002 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(3)> Public data003 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(4)> Public data004 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(5)> Public data005 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(6)> Public data006 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(7)> Public data007 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(8)> Public data008 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(9)> Public data009 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(10)> Public data010 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(11)> Public data011 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(12)> Public data012 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(13)> Public data013 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(14)> Public data014 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(15)> Public data015 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(16)> Public data016 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(17)> Public data017 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(18)> Public data018 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(19)> Public data019 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(20)> Public data020 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(21)> Public data021 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(22)> Public data022 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(23)> Public data023 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(24)> Public data024 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(25)> Public data025 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(26)> Public data026 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(27)> Public data027 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(28)> Public data028 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(29)> Public data029 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(30)> Public data030 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(31)> Public data031 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(32)> Public data032 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(33)> Public data033 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(34)> Public data034 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(35)> Public data035 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(36)> Public data036 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(37)> Public data037 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(38)> Public data038 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(39)> Public data039 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(40)> Public data040 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(41)> Public data041 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(42)> Public data042 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(43)> Public data043 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(44)> Public data044 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(45)> Public data045 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(46)> Public data046 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(47)> Public data047 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(48)> Public data048 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(49)> Public data049 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(50)> Public data050 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(51)> Public data051 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(52)> Public data052 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(53)> Public data053 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(54)> Public data054 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(55)> Public data055 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(56)> Public data056 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(57)> Public data057 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(58)> Public data058 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(59)> Public data059 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(60)> Public data060 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(61)> Public data061 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(62)> Public data062 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(63)> Public data063 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(64)> Public data064 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(65)> Public data065 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(66)> Public data066 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(67)> Public data067 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(68)> Public data068 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(69)> Public data069 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(70)> Public data070 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(71)> Public data071 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(72)> Public data072 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(73)> Public data073 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(74)> Public data074 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(75)> Public data075 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(76)> Public data076 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(77)> Public data077 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(78)> Public data078 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(79)> Public data079 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(80)> Public data080 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(81)> Public data081 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(82)> Public data082 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(83)> Public data083 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(84)> Public data084 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(85)> Public data085 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(86)> Public data086 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(87)> Public data087 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(88)> Public data088 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(89)> Public data089 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(90)> Public data090 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(91)> Public data091 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(92)> Public data092 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(93)> Public data093 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(94)> Public data094 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(95)> Public data095 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(96)> Public data096 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(97)> Public data097 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(98)> Public data098 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(99)> Public data099 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(100)> Public data100 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(101)> Public data101 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(102)> Public data102 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(103)> Public data103 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(104)> Public data104 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(105)> Public data105 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(106)> Public data106 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(107)> Public data107 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(108)> Public data108 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(109)> Public data109 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(110)> Public data110 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(111)> Public data111 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(112)> Public data112 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(113)> Public data113 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(114)> Public data114 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(115)> Public data115 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(116)> Public data116 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(117)> Public data117 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(118)> Public data118 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(119)> Public data119 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(120)> Public data120 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(121)> Public data121 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(122)> Public data122 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(123)> Public data123 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(124)> Public data124 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(125)> Public data125 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(126)> Public data126 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(127)> Public data127 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(128)> Public data128 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(129)> Public data129 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(130)> Public data130 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(131)> Public data131 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(132)> Public data132 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(133)> Public data133 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(134)> Public data134 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(135)> Public data135 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(136)> Public data136 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(137)> Public data137 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(138)> Public data138 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(139)> Public data139 As Byte

    End Structure

    '78Byte
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1, Size:=78)>
    Public Structure PAD3
        ''' <summary>
        ''' Covers offsets 434..511, which brings the layout to the end of the block: 434 + 78 =
        ''' 512.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(0)> Public data000 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(1)> Public data001 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(2)> Public data002 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(3)> Public data003 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(4)> Public data004 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(5)> Public data005 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(6)> Public data006 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(7)> Public data007 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(8)> Public data008 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(9)> Public data009 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(10)> Public data010 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(11)> Public data011 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(12)> Public data012 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(13)> Public data013 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(14)> Public data014 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(15)> Public data015 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(16)> Public data016 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(17)> Public data017 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(18)> Public data018 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(19)> Public data019 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(20)> Public data020 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(21)> Public data021 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(22)> Public data022 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(23)> Public data023 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(24)> Public data024 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(25)> Public data025 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(26)> Public data026 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(27)> Public data027 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(28)> Public data028 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(29)> Public data029 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(30)> Public data030 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(31)> Public data031 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(32)> Public data032 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(33)> Public data033 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(34)> Public data034 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(35)> Public data035 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(36)> Public data036 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(37)> Public data037 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(38)> Public data038 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(39)> Public data039 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(40)> Public data040 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(41)> Public data041 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(42)> Public data042 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(43)> Public data043 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(44)> Public data044 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(45)> Public data045 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(46)> Public data046 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(47)> Public data047 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(48)> Public data048 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(49)> Public data049 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(50)> Public data050 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(51)> Public data051 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(52)> Public data052 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(53)> Public data053 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(54)> Public data054 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(55)> Public data055 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(56)> Public data056 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(57)> Public data057 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(58)> Public data058 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(59)> Public data059 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(60)> Public data060 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(61)> Public data061 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(62)> Public data062 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(63)> Public data063 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(64)> Public data064 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(65)> Public data065 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(66)> Public data066 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(67)> Public data067 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(68)> Public data068 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(69)> Public data069 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(70)> Public data070 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(71)> Public data071 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(72)> Public data072 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(73)> Public data073 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(74)> Public data074 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(75)> Public data075 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(76)> Public data076 As Byte
        <Runtime.InteropServices.FieldOffsetAttribute(77)> Public data077 As Byte

    End Structure

    '512Byte
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1, Size:=512)>
    Public Structure Parameter
        ''' <summary>
        ''' The explicit offsets, not declaration order, decide where each value lives in the
        ''' 512-byte block. Size 512 is what Marshal.SizeOf returns for the allocations in
        ''' BufferToParameter and ParameterToBuffer. Multi-byte fields are copied as raw memory, so
        ''' they are stored in the machine's native byte order.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(0)> Public dataId As DATAID               '16Byte
        ''' <summary>
        ''' measMode through dateFormat are thirteen consecutive UShorts at offsets 16..41, and
        ''' CheckParameter range-limits every one of them.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(16)> Public measMode As UShort            '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(18)> Public interval As UShort            '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(20)> Public dispItem1 As UShort           '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(22)> Public dispItem2 As UShort           '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(24)> Public tempFormat As UShort          '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(26)> Public dataFull As UShort            '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(28)> Public buzzerOut As UShort           '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(30)> Public decimalPoint As UShort        '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(32)> Public baudRate As UShort            '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(34)> Public dataBit As UShort             '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(36)> Public terminator As UShort          '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(38)> Public powerSave As UShort           '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(40)> Public dateFormat As UShort          '2Byte
        ''' <summary>
        ''' The date and time are six single bytes at 42..47 rather than a DateTime, and year holds
        ''' two digits, since CheckParameter caps it at 99.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(42)> Public year As Byte                  '1Byte
        <Runtime.InteropServices.FieldOffsetAttribute(43)> Public month As Byte                 '1Byte
        <Runtime.InteropServices.FieldOffsetAttribute(44)> Public day As Byte                   '1Byte
        <Runtime.InteropServices.FieldOffsetAttribute(45)> Public hour As Byte                  '1Byte
        <Runtime.InteropServices.FieldOffsetAttribute(46)> Public min As Byte                   '1Byte
        <Runtime.InteropServices.FieldOffsetAttribute(47)> Public sec As Byte                   '1Byte
        ''' <summary>
        ''' Ten raw bytes with no length field; this module does not terminate, trim or decode any
        ''' text stored here.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(48)> Public id As _10BYTE                 '10Byte
        <Runtime.InteropServices.FieldOffsetAttribute(58)> Public LcdLuminance As UShort        '2Byte
        ''' <summary>
        ''' Each Limit group takes 12 bytes: two UShorts (60..63 and 72..75) followed by two
        ''' Integers (64..71 and 76..83), which leaves the Integers on offsets that are multiples of
        ''' four.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(60)> Public Limit1_Hi_val1 As UShort      '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(62)> Public Limit1_Lo_val1 As UShort      '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(64)> Public Limit1_Hi_val2 As Integer     '4Byte
        <Runtime.InteropServices.FieldOffsetAttribute(68)> Public Limit1_Lo_val2 As Integer     '4Byte
        <Runtime.InteropServices.FieldOffsetAttribute(72)> Public Limit2_Hi_val1 As UShort      '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(74)> Public Limit2_Lo_val1 As UShort      '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(76)> Public Limit2_Hi_val2 As Integer     '4Byte
        <Runtime.InteropServices.FieldOffsetAttribute(80)> Public Limit2_Lo_val2 As Integer     '4Byte
        <Runtime.InteropServices.FieldOffsetAttribute(84)> Public padding1 As PAD1              '116Byte
        ''' <summary>
        ''' serialNumber, makerName and modelName are consecutive 10-byte runs at 200, 210 and 220,
        ''' and nothing in this module interprets them.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(200)> Public serialNumber As _10BYTE      '10Byte
        <Runtime.InteropServices.FieldOffsetAttribute(210)> Public makerName As _10BYTE         '10Byte
        <Runtime.InteropServices.FieldOffsetAttribute(220)> Public modelName As _10BYTE         '10Byte
        ''' <summary>
        ''' highPass, dispOn and company at 230..235 are range-checked by CheckParameter; the
        ''' adjustVal fields after them are not.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(230)> Public highPass As UShort           '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(232)> Public dispOn As UShort             '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(234)> Public company As UShort            '2Byte
        ''' <summary>
        ''' Four Singles at 236..251 followed by four Shorts at 252..259. The Singles are 4-byte
        ''' IEEE floats copied bit for bit, so any bit pattern read from the drive, including NaN,
        ''' reaches Param unchanged.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(236)> Public adjustVal1a As Single        '4Byte
        <Runtime.InteropServices.FieldOffsetAttribute(240)> Public adjustVal2a As Single        '4Byte
        <Runtime.InteropServices.FieldOffsetAttribute(244)> Public adjustVal3a As Single        '4Byte
        <Runtime.InteropServices.FieldOffsetAttribute(248)> Public adjustVal4a As Single        '4Byte
        <Runtime.InteropServices.FieldOffsetAttribute(252)> Public adjustVal1b As Short         '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(254)> Public adjustVal2b As Short         '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(256)> Public adjustVal3b As Short         '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(258)> Public adjustVal4b As Short         '2Byte
        <Runtime.InteropServices.FieldOffsetAttribute(260)> Public padding2 As PAD2             '140Byte
        <Runtime.InteropServices.FieldOffsetAttribute(400)> Public dispForm As UShort           '2Byte
        ''' <summary>
        ''' Thirty-two raw bytes; no terminator or encoding is applied here, so callers must handle
        ''' text conversion themselves.
        ''' </summary>
        <Runtime.InteropServices.FieldOffsetAttribute(402)> Public fileName As FILENAME         '32Byte
        <Runtime.InteropServices.FieldOffsetAttribute(434)> Public padding3 As PAD3             '78Byte
    End Structure

    Public serial_number As String
    Public old_serial_number As String
    ''' <summary>
    ''' Sixteen bytes built from character codes plus a trailing zero. Its Length of 16 bounds both
    ''' the check loop in BufferToParameter and the stamping loop in ParameterToBuffer. Blocks
    ''' written with a different identifier fail the -10 check when read back.
    ''' </summary>
    Dim Identifier() As Byte = {Asc("A"), Asc("D"), Asc("-"), Asc("1"), Asc("6"), Asc("8"), Asc("7"), Asc(" "), Asc("S"), Asc("E"), Asc("T"), Asc("T"), Asc("I"), Asc("N"), Asc("G"), 0}

    ''' <summary>
    ''' Returns 0 and replaces the caller's Param when every step succeeds. Otherwise it returns the
    ''' first nonzero code from the disk steps, or -10 from the identifier check, and Param keeps
    ''' the value the caller passed in.
    ''' </summary>
    Public Function GetParameter(ByVal Drive As String, ByRef Param As Parameter) As Integer

        ' 1536 elements, three times the 512-byte block, which matches the largest length any
        ' DiskRead here asks for. Only the first 512 bytes are decoded.
        Dim Buffer(1535) As Byte        '作業用バッファ
        Dim Result As Integer

        ' A nonzero result jumps to LABEL_CLOSE, skipping VolumeUnlock because no lock has been
        ' taken yet; DiskClose still runs.
        Result = DiskOpen(Drive)
        If Result Then GoTo LABEL_CLOSE    'エラーであれば戻る

        'パーティションをロックする
        Result = VolumeLock()
        ' A failed lock also skips VolumeUnlock. A lock is held only from this point on, which is
        ' why every later failure targets LABEL_UNLOCK instead.
        If Result Then GoTo LABEL_CLOSE

        'セクタ16をリードする
        Result = DiskRead(1, Buffer, 1024)
        ' The ten reads run in this exact order, and each must return 0. The first failure
        ' abandons the rest, and its code becomes the return value.
        If Result Then GoTo LABEL_UNLOCK

        'セクタ17をリードする
        Result = DiskRead(1, Buffer, 512)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ0を3個分リードする
        Result = DiskRead(0, Buffer, 1536)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ0を1個リードする
        Result = DiskRead(0, Buffer, 512)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ0をラスト16個リードする
        Result = DiskRead(0, Buffer, 1024)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ16をリードする
        Result = DiskRead(1, Buffer, 1024)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ0をファースト16個リードする
        Result = DiskRead(0, Buffer, 1024)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ2をリードする
        Result = DiskRead(2, Buffer, 512)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ0を3個分リードする
        Result = DiskRead(0, Buffer, 1536)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ17をリードする
        Result = DiskRead(1, Buffer, 512)
        ' BufferToParameter consumes Buffer as it stands after this final read.
        If Result Then GoTo LABEL_UNLOCK

        ' No check follows, because LABEL_UNLOCK comes next either way. A -10 from here still
        ' flows through unlock and close and is then returned.
        Result = BufferToParameter(Buffer, Param)

LABEL_UNLOCK:
        ' Reached after a successful lock whether or not a later step failed. Its own result is
        ' discarded, so it never replaces the code being returned.
        VolumeUnlock()

LABEL_CLOSE:
        ' Runs on every path, including when DiskOpen itself failed; its result is likewise
        ' discarded.
        DiskClose()

        ' One of three outcomes: 0 on success, the failing step's nonzero code, or -10 for a block
        ' without the identifier.
        GetParameter = Result

    End Function

    ''' <summary>
    ''' Rewrites the block from Param after the same open, lock and read sequence as GetParameter,
    ''' then writes 512 bytes back. The identifier in the bytes just read is not tested, because
    ''' ParameterToBuffer stamps it regardless. Param is not range-checked here, so a caller that
    ''' needs CheckParameter's limits applies them before calling.
    ''' </summary>
    Public Function SetParameter(ByVal Drive As String, ByRef Param As Parameter) As Integer

        ' Same 1536-element size as in GetParameter. ParameterToBuffer overwrites only
        ' Buffer(0..511), and only 512 bytes are written, so elements past 511 just hold read
        ' data.
        Dim Buffer(1535) As Byte
        Dim Result As Integer

        Result = DiskOpen(Drive)
        If Result Then GoTo LABEL_CLOSE              'エラーであれば戻る

        'パーティションをロックする
        Result = VolumeLock()
        If Result Then GoTo LABEL_CLOSE

        'セクタ16をリードする
        Result = DiskRead(1, Buffer, 1024)
        ' Same ten-read sequence and order as GetParameter. Any failure before DiskWrite means
        ' nothing is written to the drive.
        If Result Then GoTo LABEL_UNLOCK

        'セクタ17をリードする
        Result = DiskRead(1, Buffer, 512)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ0を3個分リードする
        Result = DiskRead(0, Buffer, 1536)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ0を1個リードする
        Result = DiskRead(0, Buffer, 512)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ0をラスト16個リードする
        Result = DiskRead(0, Buffer, 1024)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ16をリードする
        Result = DiskRead(1, Buffer, 1024)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ0をファースト16個リードする
        Result = DiskRead(0, Buffer, 1024)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ2をリードする
        Result = DiskRead(2, Buffer, 512)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ0を3個分リードする
        Result = DiskRead(0, Buffer, 1536)
        If Result Then GoTo LABEL_UNLOCK

        'セクタ17をリードする
        Result = DiskRead(1, Buffer, 512)
        If Result Then GoTo LABEL_UNLOCK

        'パラメータ領域をバッファへコピーする
        Result = ParameterToBuffer(Buffer, Param)
        ' A nonzero result here would skip the write but still unlock and close. ParameterToBuffer
        ' returns 0 on every path, so the write follows whenever all reads succeeded.
        If Result Then GoTo LABEL_UNLOCK

        'セクタ17をライトする
        Result = DiskWrite(1, Buffer, 512)

LABEL_UNLOCK:
        ' A failed DiskWrite also lands here, and its nonzero result is what SetParameter returns.
        VolumeUnlock()

LABEL_CLOSE:
        DiskClose()

        ' Zero only when the open, the lock, all ten reads and the write succeeded.
        SetParameter = Result

    End Function

    ''' <summary>
    ''' Compares Buffer(0..15) with Identifier, then copies Buffer(0..511) into unmanaged memory and
    ''' reinterprets it as a Parameter through PtrToStructure. Option Strict Off is what lets the
    ''' Object returned by PtrToStructure be assigned straight to Param. Buffer must hold at least
    ''' 512 elements; both arguments are ByRef, but only Param changes.
    ''' </summary>
    Private Function BufferToParameter(ByRef Buffer() As Byte, ByRef Param As Parameter) As Integer

        Dim i As Integer
        ' Unmanaged block sized by Marshal.SizeOf(Parameter), which is 512 from the StructLayout
        ' Size, so the 512-byte Marshal.Copy fits it exactly.
        Dim ptr As IntPtr

        '識別子のチェック
        For i = 0 To Identifier.Length - 1
            ' Byte-by-byte comparison; a mismatch at any index from 0 to 15 ends the function at
            ' once, before any memory is allocated.
            If Buffer(i) <> Identifier(i) Then

                ' Leaves Param untouched. GetParameter passes this -10 back to its caller after
                ' unlocking and closing.
                BufferToParameter = -10             '識別子のエラー
                Exit Function

            End If
        Next i

        'バッファサイズ(512)を同じメモリを確保
        ptr = Runtime.InteropServices.Marshal.AllocHGlobal(System.Runtime.InteropServices.Marshal.SizeOf(GetType(Parameter)))

        '共用体(Buffer)を構成体(Param)へコピーする
        Runtime.InteropServices.Marshal.Copy(Buffer, 0, ptr, 512)

        '構成体へ変換
        Param = Runtime.InteropServices.Marshal.PtrToStructure(ptr, GetType(Parameter))

        '確保したメモリの開放
        Runtime.InteropServices.Marshal.FreeHGlobal(ptr)

        ' Reached only after the identifier matched and the copy, conversion and free all
        ' completed.
        BufferToParameter = 0

    End Function

    ''' <summary>
    ''' Inverse of BufferToParameter: marshals Param into unmanaged memory, copies those 512 bytes
    ''' into Buffer(0..511), then stamps Identifier over bytes 0..15. Whatever Param.dataId held is
    ''' therefore replaced, and Buffer elements past 511 are not touched.
    ''' </summary>
    Private Function ParameterToBuffer(ByRef Buffer() As Byte, ByRef Param As Parameter) As Integer

        Dim i As Integer
        ' Holds the unmanaged copy. StructureToPtr is called with fDeleteOld False because the
        ' freshly allocated memory holds no earlier structure to release, and Parameter contains
        ' only value fields.
        Dim ptr As IntPtr

        'バッファサイズ分(512)のメモリを確保
        ptr = Runtime.InteropServices.Marshal.AllocHGlobal(System.Runtime.InteropServices.Marshal.SizeOf(GetType(Parameter)))

        '構造体(Param)をメモリの先頭へコピーする
        Runtime.InteropServices.Marshal.StructureToPtr(Param, ptr, False)

        '構成体を配列へコピーする
        Runtime.InteropServices.Marshal.Copy(ptr, Buffer, 0, 512)

        'メモリの開放
        Runtime.InteropServices.Marshal.FreeHGlobal(ptr)

        '識別子のセット
        For i = 0 To Identifier.Length - 1
            ' Runs after the marshal copy so that the identifier overrides Param.dataId. Swapping
            ' the order would let dataId's bytes reach the drive instead.
            Buffer(i) = Identifier(i)
        Next i

        ' No step in this function reports failure, so the result is always 0.
        ParameterToBuffer = 0

    End Function

    ''' <summary>
    ''' Edits Prm in place (ByRef) and returns True only when no field was out of range. Every test
    ''' runs, so a single call repairs all out-of-range fields, not just the first one found. Apart
    ''' from the four Limit*_val2 Integers, the tested fields are unsigned, so only an upper bound
    ''' can be exceeded, and month and day below 1 as well.
    ''' </summary>
    Public Function CheckParameter(ByRef Prm As Parameter) As Boolean

        ' Starts True and is only ever set to False, so a single failing test is enough for the
        ' whole call to report False.
        Dim Result As Boolean

        Result = True

        ' Each line tests one field and, when it is out of range, writes a fixed default and
        ' clears Result. For example, measMode 7 becomes 0 and the call returns False, while
        ' measMode 2 is left alone.
        If Prm.measMode > 2 Then Prm.measMode = 0 : Result = False              '測定モード         (0..2)
        ' The reset value is 1, not 0: interval 3601 becomes 1, while 0 and 3600 both pass.
        If Prm.interval > 3600 Then Prm.interval = 1 : Result = False           'インターバル       (0..3600)
        If Prm.dispItem1 > 5 Then Prm.dispItem1 = 0 : Result = False            '表示アイテム１     (0..5)
        ' dispItem2 resets to 1 while dispItem1 resets to 0, so the two display items fall back to
        ' different values.
        If Prm.dispItem2 > 5 Then Prm.dispItem2 = 1 : Result = False            '表示アイテム２     (0..5)

        ' These four accept only 0 or 1; any value from 2 up to 65535 falls back to 0.
        If Prm.tempFormat > 1 Then Prm.tempFormat = 0 : Result = False          '温度フォーマット   (0..1)
        If Prm.dataFull > 1 Then Prm.dataFull = 0 : Result = False              'データフル         (0..1)
        If Prm.buzzerOut > 1 Then Prm.buzzerOut = 0 : Result = False            'ブザー出力         (0..1)
        If Prm.decimalPoint > 1 Then Prm.decimalPoint = 0 : Result = False      '小数点以下桁表示   (0..1)

        ' baudRate falls back to 2 rather than 0, so 6 becomes 2.
        If Prm.baudRate > 5 Then Prm.baudRate = 2 : Result = False              'ボーレート         (0..5)
        If Prm.dataBit > 2 Then Prm.dataBit = 0 : Result = False                'データビット       (0..2)
        If Prm.terminator > 1 Then Prm.terminator = 0 : Result = False          'ターミネータ       (0..1)
        ' Accepts 0..600 and resets to 0, so 601 becomes 0.
        If Prm.powerSave > 600 Then Prm.powerSave = 0 : Result = False          'パワーセーブ       (0..600)

        If Prm.dateFormat > 2 Then Prm.dateFormat = 0 : Result = False          '日付書式           (0..2)
        ' Byte fields cannot be negative, so year 0 passes and only values 100..255 are reset.
        If Prm.year > 99 Then Prm.year = 0 : Result = False                     '年                 (0..99)
        ' Or evaluates both sides, which is harmless for a Byte comparison. Month 0 and month 13
        ' both become 1.
        If Prm.month < 1 Or Prm.month > 12 Then Prm.month = 1 : Result = False  '月                 (1..12)
        ' day is compared with 31 alone, independent of month, so 0 or 32 become 1 while 31 passes
        ' in any month.
        If Prm.day < 1 Or Prm.day > 31 Then Prm.day = 1 : Result = False        '日                 (1..31)
        If Prm.hour > 23 Then Prm.hour = 0 : Result = False                     '時                 (0..23)
        If Prm.min > 59 Then Prm.min = 0 : Result = False                       '分                 (0..59)
        If Prm.sec > 59 Then Prm.sec = 0 : Result = False                       '秒                 (0..59)
        ' LcdLuminance resets to 40 rather than to a bound, so 51 becomes 40.
        If Prm.LcdLuminance > 50 Then Prm.LcdLuminance = 40 : Result = False    'LCD輝度            (0..50)

        '吸引経路１
        If Prm.Limit1_Hi_val1 > 1 Then Result = False                           '上限判定             (0..1)

        '吸引判定２
        If Prm.Limit1_Lo_val1 > 1 Then Result = False                           '下限判定             (0..1)

        '濃度判定
        If Prm.Limit1_Hi_val2 < -99999 Or 99999 < Prm.Limit1_Hi_val2 Then 'CO2 ppb    「↑-99999～99999(ppb)」

            ' Integer fields can be negative, so both ends are tested: 100000 or -100000 become 0,
            ' while -99999 and 99999 pass. Unlike the other tested fields, the UShort Limit val1
            ' values checked just above only clear Result and keep their values.
            Prm.Limit1_Hi_val2 = 0 : Result = False
        End If
        If Prm.Limit1_Lo_val2 < -99999 Or 99999 < Prm.Limit1_Lo_val2 Then 'CO2 ppb    「↓-99999～99999(ppb)」

            ' The low limit gets the same symmetric range and reset to 0 as the high limit. No
            ' test compares the high limit with the low limit.
            Prm.Limit1_Lo_val2 = 0 : Result = False
        End If

        '吸引経路２
        If Prm.Limit2_Hi_val1 > 1 Then Result = False                           '上限判定             (0..1)

        '吸引判定２
        If Prm.Limit2_Lo_val1 > 1 Then Result = False                           '下限判定             (0..1)

        '濃度判定
        If Prm.Limit2_Hi_val2 < -99999 Or 99999 < Prm.Limit2_Hi_val2 Then 'CO2 ppb    「↓-99999～99999(ppb)」

            ' The second limit group mirrors the first, with the same ranges and the same reset to
            ' 0 for its Integer values.
            Prm.Limit2_Hi_val2 = 0 : Result = False
        End If
        If Prm.Limit2_Lo_val2 < -99999 Or 99999 < Prm.Limit2_Lo_val2 Then 'CO2 ppb    「↓-99999～99999(ppb)」

            Prm.Limit2_Lo_val2 = 0 : Result = False
        End If

        ' Accepts 0..3 and resets to 0, so 4 becomes 0.
        If Prm.highPass > 3 Then Prm.highPass = 0 : Result = False              'ハイパス           (0..3)
        ' dispOn resets to 1 when above 10, so 11 becomes 1.
        If Prm.dispOn > 10 Then Prm.dispOn = 1 : Result = False                 '表示間隔           (1..10)
        If Prm.company > 1 Then Prm.company = 0 : Result = False                '製品区分           (0..1)

        ' False whenever at least one field was out of range, including the Limit val1 fields,
        ' which were reported but not changed.
        CheckParameter = Result
    End Function

End Module
End Namespace
