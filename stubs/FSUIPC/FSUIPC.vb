' Stand-in for the FSUIPC client library and the flight simulator behind it, neither of which can
' run here. The simulator's state is the text file fsuipc-sim.txt in the current folder, one
' "offset value" pair a line: the offset in hex (0560), the value a decimal number of that
' offset's type. Only the members the program calls are here.
Imports System.Globalization
Imports System.IO

Public Enum FSUIPCError
    FSUIPC_ERR_SENDMSG
    FSUIPC_ERR_NOSIM
End Enum

Public Class FSUIPCException
    Inherits Exception

    Public ReadOnly FSUIPCErrorCode As FSUIPCError

    Public Sub New(ByVal code As FSUIPCError, ByVal message As String)
        MyBase.New(message)
        FSUIPCErrorCode = code
    End Sub
End Class

Public Class FSUIPCConnection
    Private Const SimFile As String = "fsuipc-sim.txt"

    ' Every Offset the program created is given its value here on each Process.
    Friend Shared ReadOnly Offsets As New List(Of Action(Of Dictionary(Of Integer, String)))

    Public Shared Sub Open()
        If Not File.Exists(SimFile) Then
            Throw New FSUIPCException(FSUIPCError.FSUIPC_ERR_NOSIM, "No flight simulator is running: " & Path.GetFullPath(SimFile) & " not found.")
        End If
    End Sub

    Public Shared Sub Process()
        If Not File.Exists(SimFile) Then
            Throw New FSUIPCException(FSUIPCError.FSUIPC_ERR_SENDMSG, "The flight simulator does not answer.")
        End If
        Dim values As New Dictionary(Of Integer, String)
        For Each line As String In File.ReadAllLines(SimFile)
            Dim parts As String() = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If parts.Length = 2 Then values(Convert.ToInt32(parts(0), 16)) = parts(1)
        Next
        For Each setValue In Offsets
            setValue(values)
        Next
    End Sub

    Public Shared Sub Close()
    End Sub
End Class

Public Class Offset(Of T)
    Private _value As T

    Public Sub New(ByVal address As Integer)
        FSUIPCConnection.Offsets.Add(
            Sub(values)
                Dim text As String = Nothing
                If values.TryGetValue(address, text) Then
                    _value = CType(Convert.ChangeType(text, GetType(T), CultureInfo.InvariantCulture), T)
                Else
                    _value = Nothing
                End If
            End Sub)
    End Sub

    Public ReadOnly Property Value As T
        Get
            Return _value
        End Get
    End Property
End Class
