Imports System.Data.OleDb
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography

Class Konfigurace
    ' Licence state, set when a Konfigurace is made (Form1_Load makes one first).
    Public Shared isTrial As Boolean = True
    Public Shared TrialPeriod As Integer = 30
    Public Shared TrialDays As Integer = 0
    Public Shared MacAddr As String = ""

    ''' <summary>
    ''' Reads the licence; on the first start Simplecrypto writes a trial licence ("trial:" and the
    ''' start time in Unix seconds). Anything but a full licence counts as a trial.
    ''' </summary>
    Public Sub New()
        Dim ce As New Simplecrypto
        ce.GetLicence()
        isTrial = (ce.LicType <> "full")
        If isTrial Then
            ' Val reads the whole seconds whatever decimal mark the start time was written with.
            Dim start As Double = Val(ce.LicValue)
            TrialDays = CInt(Math.Floor(((DateTime.UtcNow - New DateTime(1970, 1, 1, 0, 0, 0)).TotalSeconds - start) / 86400))
        Else
            MacAddr = ce.LicValue.TrimEnd(ChrW(0)).Trim
        End If
    End Sub

    ''' <summary>The physical address of the first network adapter that has one, 12 hex digits.</summary>
    Public Shared ReadOnly Property FyMacAddr As String
        Get
            For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                Dim mac As String = nic.GetPhysicalAddress().ToString()
                If mac <> "" Then Return mac
            Next
            Return ""
        End Get
    End Property

    ''' <summary>A new key for the key file: 32 random hex digits.</summary>
    Public Shared Function GetRandomString() As String
        Dim bytes(15) As Byte
        RandomNumberGenerator.Create().GetBytes(bytes)
        Return BitConverter.ToString(bytes).Replace("-", "")
    End Function

    ''' <summary>The indicator's COM port number from the setting ComPort; 0 when none is set.</summary>
    Public Shared ReadOnly Property ComVaha As Integer
        Get
            Return CInt(Val(getKonf("ComPort")))
        End Get
    End Property

    ''' <summary>The stored value of a setting; an empty string when there is none.</summary>
    Public Shared Function getKonf(ByVal nazev As String) As String
        Dim ret As String = ""
        Dim db As New database
        Dim conn As OleDbConnection = db.openDB()
        Try
            Dim cmd As New OleDbCommand("select hodnota from konfigurace where nazev=?", conn)
            cmd.Parameters.AddWithValue("@nazev", nazev)
            Dim rd As OleDbDataReader = cmd.ExecuteReader()
            If rd.Read() AndAlso Not rd.IsDBNull(0) Then ret = rd.GetString(0)
            rd.Close()
        Catch ex As Exception
        End Try
        conn.Close()
        Return ret
    End Function

    ''' <summary>Stores a setting (update, or insert when new); False when the database refused it.</summary>
    Public Shared Function setKonf(ByVal nazev As String, ByVal hodnota As String) As Boolean
        Dim db As New database
        Dim conn As OleDbConnection = db.openDB()
        Try
            Dim cmd As New OleDbCommand("update konfigurace set hodnota=? where nazev=?", conn)
            cmd.Parameters.AddWithValue("@hodnota", hodnota)
            cmd.Parameters.AddWithValue("@nazev", nazev)
            If cmd.ExecuteNonQuery() = 0 Then
                cmd = New OleDbCommand("insert into konfigurace (nazev, hodnota) values (?, ?)", conn)
                cmd.Parameters.AddWithValue("@nazev", nazev)
                cmd.Parameters.AddWithValue("@hodnota", hodnota)
                cmd.ExecuteNonQuery()
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            conn.Close()
        End Try
    End Function

End Class
