' Holds the types the parameter library uses to describe one parameter: a type tag, a union that
' stores any numeric value in shared bytes, and a record with the parameter's names, addresses,
' limits and value.
Partial Module ParameterLibrary

#Region "Datatype Conversions"

    ''' <summary>
    ''' No member has an explicit value, so they number 0 to 6 in declaration order, and reordering
    ''' them changes any stored numeric tag.
    ''' </summary>
    Public Enum Datatype
        Sbyte_Type
        Byte_Type
        Short_Type
        UShort_Type
        Integer_Type
        UInteger_Type
        Float_Type
    End Enum


    ''' <summary>
    ''' Every field overlaps at offset 0 or later, so writing Floatv and then reading Intv or Bytev0
    ''' to Bytev3 reinterprets the same bits instead of converting. The byte fields reach offset 7,
    ''' so each instance spans 8 bytes.
    ''' </summary>
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Explicit)> Public Structure DataStorage
        <System.Runtime.InteropServices.FieldOffset(0)> Dim Floatv As Single
        <System.Runtime.InteropServices.FieldOffset(0)> Dim Intv As Integer
        <System.Runtime.InteropServices.FieldOffset(0)> Dim UIntv As UInteger
        <System.Runtime.InteropServices.FieldOffset(0)> Dim Shortv As Short
        <System.Runtime.InteropServices.FieldOffset(0)> Dim UShortv As UShort
        <System.Runtime.InteropServices.FieldOffset(0)> Dim Bytev0 As Byte
        <System.Runtime.InteropServices.FieldOffset(1)> Dim Bytev1 As Byte
        <System.Runtime.InteropServices.FieldOffset(2)> Dim Bytev2 As Byte
        <System.Runtime.InteropServices.FieldOffset(3)> Dim Bytev3 As Byte
        <System.Runtime.InteropServices.FieldOffset(4)> Dim Bytev4 As Byte
        <System.Runtime.InteropServices.FieldOffset(5)> Dim Bytev5 As Byte
        <System.Runtime.InteropServices.FieldOffset(6)> Dim Bytev6 As Byte
        <System.Runtime.InteropServices.FieldOffset(7)> Dim Bytev7 As Byte
        <System.Runtime.InteropServices.FieldOffset(0)> Dim SBytev0 As SByte
        <System.Runtime.InteropServices.FieldOffset(1)> Dim SBytev1 As SByte
        <System.Runtime.InteropServices.FieldOffset(2)> Dim SBytev2 As SByte
        <System.Runtime.InteropServices.FieldOffset(3)> Dim SBytev3 As SByte
        <System.Runtime.InteropServices.FieldOffset(4)> Dim sBytev4 As Byte
        <System.Runtime.InteropServices.FieldOffset(5)> Dim sBytev5 As Byte
        <System.Runtime.InteropServices.FieldOffset(6)> Dim sBytev6 As Byte
        <System.Runtime.InteropServices.FieldOffset(7)> Dim sBytev7 As Byte
    End Structure

#End Region

    Public Class CAN_Obj

#Region "Properties"

        Public Name As String
        Public Type As Datatype
        Public Length As Byte
        Public BitHL As String
        Public Index As UShort
        Public SubIndex As Byte
        ''' <summary>
        ''' Val, Ulim and Llim are unions, so each must be read through the same field that was
        ''' written, or the bits come back reinterpreted.
        ''' </summary>
        Public Val As DataStorage
        Public Ulim As DataStorage 'Upper Limit
        Public Llim As DataStorage 'Lower Limit
        Public ModbusAddr As UShort
        Public Edsname As String
        Public FirmwareName As String 'Firmware Name
        Public Control As String
        Public Mode As String
        Public Register As String
        Public Position As Integer
        Public PDOMapping As Integer

#End Region

    End Class

End Module
