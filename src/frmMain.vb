<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the explicit Private on the
    ''' next line.
    ''' </summary>
    Dim fileReader As String
    ''' <summary>
    ''' Private and Nothing until assigned. A save path that relies on it needs a check before
    ''' use, or it falls back to a dialog.
    ''' </summary>
    Private m_strPath As String
    'variaveis para carregar as entradas e saidas de acordo com o tipo de CellControlDec
    Dim m_strOperadora As String
    ''' <summary>
    ''' A String field starts as Nothing, not as text. Code that reads these before a load must
    ''' allow for Nothing.
    ''' </summary>
    Public m_strPortaSerial As String
    ''' <summary>
    ''' SerialPort.BaudRate is an Integer and must be greater than zero. This text needs a
    ''' numeric conversion first, and a non-numeric value fails there rather than at the port.
    ''' </summary>
    Public m_strBaudSerial As String
    ''' <summary>
    ''' SerialPort.Parity is an enum, so this text has to match or be mapped to a Parity member
    ''' before it is assigned.
    ''' </summary>
    Public m_strParity As String
    ''' <summary>
    ''' SerialPort.StopBits rejects StopBits.None with ArgumentOutOfRangeException, so this text
    ''' must map to One, OnePointFive or Two before it is applied to the port.
    ''' </summary>
    Public m_strStopbits As String
    Public i_flagdados As Integer           '0 = Não foram carregados
    '1 = foram carregados
    'variaveis do cellBoard
    Private contMsg As Byte
    ''' <summary>
    ''' Long is 64-bit signed, so sums kept here reach far past the range of Integer before
    ''' overflowing.
    ''' </summary>
    Public cks As Long
    ''' <summary>
    ''' These four flags start False and stay so until code sets them. Fields left unset by a
    ''' load keep their old value unless reset.
    ''' </summary>
    Public entradaUsada1 As Boolean
    Public entradaUsada2 As Boolean
    Public entradaUsada3 As Boolean
    Public entradaUsada4 As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
