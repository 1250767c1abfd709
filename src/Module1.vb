' Declares native entry points from an unmanaged library that open, close, query state of and
' write to a device.
Imports System
Imports System.Windows.Forms
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.OleDb

Module Module1
    Public Declare Sub Usb_Qu_Open Lib "Ux64_dllb" ()
    Public Declare Sub Usb_Qu_Close Lib "Ux64_dllb.dll" ()
    Public Declare Function Usb_Qu_Getstate Lib "Ux64_dllb.dll" () As Int32
    ''' <summary>
    ''' Because pQ_data is ByRef, the native function receives the byte's address rather than its
    ''' value.
    ''' </summary>
    Public Declare Function Usb_Qu_write Lib "Ux64_dllb.dll" (ByVal Q_index As Byte, ByVal Q_type As Byte, ByRef pQ_data As Byte) As Boolean

End Module
