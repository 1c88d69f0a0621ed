' Imports warden (RS) inspection records for one year from a separate Access .mdb file into the
' local KontrolyRS table. Loading the form asks for the source file and takes the year from its
' name. The button click then confirms with the user, optionally backs up the database, and reads
' the warden list from CiselnikRS. That list becomes a parameterised filter for both a local
' duplicate check and the source query. Source rows whose AutorMO differs from LicenceCisloMO
' become new local rows marked with IDClena 999999999, saved through a command builder on the
' adapter that ran the duplicate check.
Imports System.Data.OleDb
Public Class ImportBRIROZAKontrolyRS
    ''' <summary>
    ''' Path of the chosen source file, set when the form loads and used in the source connection
    ''' string.
    ''' </summary>
    Dim AdresaImportBRIROZA As String
    ''' <summary>
    ''' Year parsed from the source file name; it filters the local queries and is stamped on every
    ''' imported row.
    ''' </summary>
    Dim RokImportuBRIROZA As Integer
    Private Sub ImportBRIROZAKontrolyRS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Title = "Připojení dat kontrol RS z ÚS Ostrava"
            OpenFileDialog1.Filter = "(*.mdb)|*.mdb"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                AdresaImportBRIROZA = OpenFileDialog1.FileName
                ' Mid is 1-based, so starting at Len-7 with length 4 takes the four characters
                ' just before ".mdb": "C:\x\data1234.mdb" gives 1234. A non-numeric result makes
                ' the Integer conversion throw, and the Catch closes the form.
                RokImportuBRIROZA = Mid(AdresaImportBRIROZA, Len(AdresaImportBRIROZA) - 7, 4)
                GroupBox1.Text = "Import dat kontrol RS za rok " & RokImportuBRIROZA
                Button1.Text = "Načíst data kontrol RS z/do roku " & RokImportuBRIROZA
            Else
                ' Cancelling the dialog closes the form, so the import button is never reachable
                ' without a source file.
                Me.Close()
                MsgBox("Připojení dat ÚS Ostrava a jejich načtení bylo zrušeno!")
            End If
        Catch ex As Exception
            Me.Close()
            MsgBox("Nepodařilo se připojit soubor dat z ÚS Ostrava!" & vbCr & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Wired to Button1.Click, not Button2.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Odpoved, i, Pocitadlo As Long
        Dim OLEConnectionString1, OLEConnectionString2, OLEConnectionString3 As String
        Dim ConnectionOLEDB1, ConnectionOLEDB2, ConnectionOLEDB3 As OleDbConnection
        Dim dataAdapter1, dataAdapter2, dataAdapter3 As OleDbDataAdapter
        Dim dataTable1, dataTable2, dataTable3 As DataTable
        Dim myDataSet As DataSet
        Dim DatarowZapis As DataRow
        Dim HledaneText, MsgRS As String
        Dim HodnotyRS As New List(Of Object)
        Odpoved = MsgBox("Je připraven import záznamů kontrol RS zapsaných ve výkazech úlovků a docházek vydaných v jiných MO. Nelze ověřit, zda import již byl proveden. Jste si jisti, že import doposud nebyl proveden a chcete ho provést?", MsgBoxStyle.YesNo)
        If Odpoved = MsgBoxResult.No Then
            Exit Sub
        End If
        Odpoved = MsgBox("Před touto operací doporučujeme provést zálohu dat. Chcete ji provést?", MsgBoxStyle.YesNo)
        If Odpoved = MsgBoxResult.Yes Then
            ' Every branch below ends in Exit Sub, so the import runs only when the backup is
            ' declined; after a backup the form must be opened again.
            Me.Close()
            Try
                SaveFileDialog1.FileName = "Data17.mdb"
                SaveFileDialog1.Title = "Žáloha databáze"
                SaveFileDialog1.Filter = "(*.mdb)|*.mdb"
                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    FileSystem.FileCopy(AdresaDatabaze, SaveFileDialog1.FileName)
                    MsgBox("Záloha databáze vytvořena na adrese " & vbCr & SaveFileDialog1.FileName)
                Else
                    MsgBox("Akce zrušena!")
                End If
                Exit Sub
            Catch ex As Exception
                MsgBox("Nepodařilo se vytvořit zálohu databáze!" & vbCr & ex.ToString)
                Exit Sub
            End Try
        End If
        ' Hidden so the import cannot be started twice while it runs.
        Button1.Visible = False
        ConnectionOLEDB1 = New OleDbConnection()
        ConnectionOLEDB2 = New OleDbConnection()
        ConnectionOLEDB3 = New OleDbConnection
        OLEConnectionString1 = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        OLEConnectionString2 = "Data Source = " & AdresaImportBRIROZA 'adresy souboru importovaného z BRIROZA
        OLEConnectionString3 = "Data Source = " & AdresaDatabaze 'adresa databáze MO
        MsgRS = "Data Source = " & AdresaDatabaze 'adresa databáze MO
        ' Connection 1 reads the source file; connection 2 reads and writes the local database.
        ConnectionOLEDB1.ConnectionString = OLEConnectionString1 & OLEConnectionString2
        ConnectionOLEDB2.ConnectionString = OLEConnectionString1 & OLEConnectionString3
        ConnectionOLEDB3.ConnectionString = OLEConnectionString1 & OLEConnectionString3

        'Načtení číselníku RS do DataTable2
        Dim dataAdapter3t As New OleDbDataAdapter("SELECT * FROM CiselnikRS", ConnectionOLEDB2)
        dataTable2 = New DataTable()
        dataAdapter3t.Fill(dataTable2)
        HledaneText = ""
        For i = 0 To dataTable2.Rows.Count - 1
            If HledaneText <> "" Then HledaneText = HledaneText & " OR "
            ' This adds one positional placeholder per warden in CiselnikRS. An empty CiselnikRS
            ' gives a condition that matches no rows.
            HledaneText = HledaneText & "CisloRS = ?"
            HodnotyRS.Add(dataTable2.Rows(i).Item("CisloRS"))
        Next
        If HledaneText = "" Then HledaneText = "1 = 0"

        ' Jet binds "?" placeholders by position, so parameters are added in HodnotyRS order; with
        ' two wardens the condition ends "AND (CisloRS = ? OR CisloRS = ?)".
        dataAdapter2 = New OleDbDataAdapter("SELECT * FROM KontrolyRS WHERE Rok = " & RokImportuBRIROZA & " AND IDClena = 999999999 AND (" & HledaneText & ")", ConnectionOLEDB2)
        For Each HodnotaRS As Object In HodnotyRS
            dataAdapter2.SelectCommand.Parameters.AddWithValue("?", HodnotaRS)
        Next
        myDataSet = New DataSet()
        dataAdapter2.Fill(myDataSet, "KontrolyRS")
        ' Existing marker rows for the year may mean an earlier import, but they can also come
        ' from guest permits, so the user decides.
        If myDataSet.Tables(0).Rows.Count > 0 Then
            If MsgBox("Podle zapsaných dat je možné, že import již proveden byl. Je ale možné, že se jedná o záznmy kontrol z hostovských povolenek. Chcete pokračovat v importu?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Me.Close()
                Exit Sub
            End If
        End If
        ' Generates the INSERT that the later Update uses; rows already loaded stay unchanged, so
        ' only the newly added rows are written.
        Dim oCmdBuilder2 As OleDbCommandBuilder = New OleDbCommandBuilder(dataAdapter2)

        'Načteníd kontrol zapsaných do BRIROZA v jiné MO do DataTable1
        dataAdapter1 = New OleDbDataAdapter("SELECT * FROM KontrolyRS WHERE " & HledaneText, ConnectionOLEDB1)
        For Each HodnotaRS As Object In HodnotyRS
            dataAdapter1.SelectCommand.Parameters.AddWithValue("?", HodnotaRS)
        Next
        dataTable1 = New DataTable()
        dataAdapter1.Fill(dataTable1)

        'Načtení tabulky vlastních KontrolyRS do DataTable3
        dataAdapter3 = New OleDbDataAdapter("SELECT * FROM KontrolyRS WHERE Rok = " & RokImportuBRIROZA, ConnectionOLEDB2)
        dataTable3 = New DataTable()
        dataAdapter3.Fill(dataTable3)
        Pocitadlo = 0
        For i = 0 To dataTable1.Rows.Count - 1
            ' Shows rows still to process: with 5 rows it shows 4, 3, 2, 1, 0. Refresh repaints
            ' because this loop blocks the UI thread.
            LabelZbyva.Text = dataTable1.Rows.Count - 1 - i
            LabelZbyva.Refresh()
            If dataTable1.Rows(i).Item("AutorMO") <> LicenceCisloMO Then
                DatarowZapis = myDataSet.Tables("KontrolyRS").NewRow()
                ' This marker is what the duplicate-check query looks for on a later run.
                DatarowZapis.Item("IDClena") = 999999999
                DatarowZapis.Item("Rok") = RokImportuBRIROZA
                DatarowZapis.Item("CisloRS") = dataTable1.Rows(i).Item("CisloRS")
                DatarowZapis.Item("Datum") = dataTable1.Rows(i).Item("DatumKontroly")
                DatarowZapis.Item("Revir") = dataTable1.Rows(i).Item("RevirKontroly")
                myDataSet.Tables("KontrolyRS").Rows.Add(DatarowZapis)
                Pocitadlo = Pocitadlo + 1
            End If
        Next
        Try
            ' Sends one INSERT per added row; on failure the form closes without the summary.
            dataAdapter2.Update(myDataSet, "KontrolyRS")
        Catch ex As Exception
            MsgBox("Nepodařilo se uložit data!" & vbCr & vbLf & ex.ToString)
            Me.Close()
            Exit Sub
        End Try
        LabelZbyva.Text = 0
        LabelZbyva.Refresh()
        ' Pocitadlo counts rows added to the table, i.e. source rows not authored under
        ' LicenceCisloMO.
        MsgBox("Hotovo!" & vbCr & vbLf & "Bylo importováno " & Pocitadlo & " záznamů kontrol.")
        Me.Close()
    End Sub
End Class
