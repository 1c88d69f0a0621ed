' Stand-in for the COM library "Microsoft Jet and Replication Objects" (JRO): JetEngine.CompactDatabase
' writes a compacted copy of the source SQLite database (the stand-in of the Jet file) to the file that
' the target connection string names, with SQLite's VACUUM INTO.
Imports System.Data.OleDb

Namespace Global.JRO

    Public Class JetEngine

        Public Sub CompactDatabase(SourceConnection As String, Destconnection As String)
            Dim cil = New OleDbConnection(Destconnection).DataSource
            If IO.Path.DirectorySeparatorChar = "/"c Then cil = cil.Replace("\"c, "/"c)
            If IO.File.Exists(cil) Then Throw New IO.IOException("Database '" & cil & "' already exists.")
            Using spojeni As New OleDbConnection(SourceConnection)
                spojeni.Open()
                Dim prikaz As New OleDbCommand("VACUUM INTO ?", spojeni)
                prikaz.Parameters.AddWithValue("?", cil)
                prikaz.ExecuteNonQuery()
            End Using
        End Sub

    End Class

End Namespace
