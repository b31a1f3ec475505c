' Stand-in for OpenNETCF.Phone's call log, which no registry serves. It reads the phone's log from
' calllog.txt in the current folder, one call a line as "type;name;number"; no file is an empty log.
Namespace OpenNETCF.Phone

    Public Enum CallType
        Missed = 0
        Incoming = 1
        Outgoing = 2
    End Enum

    Public Class CallLogEntry
        Public CallType As CallType
        Public Name As String
        Public Number As String
    End Class

    Public Class CallLog
        Implements System.IDisposable
        Private entries As New System.Collections.Generic.List(Of CallLogEntry)

        Public Sub New()
            If Not System.IO.File.Exists("calllog.txt") Then Return
            For Each line As String In System.IO.File.ReadAllLines("calllog.txt")
                Dim fields() As String = line.Split(";"c)
                Dim entry As New CallLogEntry
                entry.CallType = CType(CInt(fields(0)), CallType)
                entry.Name = fields(1)
                entry.Number = fields(2)
                entries.Add(entry)
            Next
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return entries.Count
            End Get
        End Property

        Public ReadOnly Property Item(ByVal index As Integer) As CallLogEntry
            Get
                Return entries(index)
            End Get
        End Property

        Public Sub Dispose() Implements System.IDisposable.Dispose
            entries.Clear()
        End Sub
    End Class

End Namespace
