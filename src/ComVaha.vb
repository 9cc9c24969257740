''' <summary>
''' Maps a command identifier from the nested CommandsID enum to the text command string for a
''' DORLEVIA scale, each one ending in CR LF. An identifier outside the four enum values returns an
''' empty string.
''' </summary>
Class ComVaha
    Class DORLEVIAScale
        Enum CommandsID
            version
            readExt
            readExtDateTime
            read
        End Enum
        Public Shared Function Commands(ByVal CommandID As Integer) As String
            Dim s As String = ""
            Select Case CommandID
                Case CommandsID.version
                    s = "VER" & vbCrLf
                Case CommandsID.readExt
                    s = "REXT" & vbCrLf
                Case CommandsID.readExtDateTime
                    s = "REXD" & vbCrLf
                Case CommandsID.read
                    s = "READ" & vbCrLf
            End Select
            Return s
        End Function
    End Class
End Class
