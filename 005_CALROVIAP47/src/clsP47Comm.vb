''' <summary>
''' Groups one serial port communication object, a password string and a list of device objects in a
''' single instance, with no logic of its own.
''' </summary>
Public Class clsP47Comm

    Public obj_Communication1 As New ECTSerialPortComm.SerialPortCommunication
    Private strPassword As String
    Public Property Password() As String
        Get
            Return strPassword
        End Get
        Set(ByVal value As String)
            strPassword = value
        End Set
    End Property


    Public lstCoreP47Device As New List(Of clsCoreP47_Device)
End Class
