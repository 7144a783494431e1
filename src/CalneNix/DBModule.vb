' Keeps a usage counter as text in the single row of table Trail whose cid is '0', inside a
' password-protected Jet database reached through the shared objCon. UpdateDB2 reads the counter,
' sets TrailCopyrighted to True while it is below 15000 and to False from then on, then writes the
' counter plus one. ClearDB2 writes 0 instead. Both first run CloseDB2 then ConnectDB2, and if
' anything fails they try to create the table and seed its row with '0'.
Imports JetOleDb

Public Class DBModule
    Public DBUpdateCount As Integer = 0
    ''' <summary>
    ''' Changed only by UpdateDB2; stays True until that runs.
    ''' </summary>
    Public TrailCopyrighted As Boolean = True
    Public objCon As OleDbConnection
    Dim objCmd As OleDbCommand
    Dim objDataReader As OleDbDataReader

    ''' <summary>
    ''' Closes the reader before the connection it uses; errors are passed to debugAP, not raised.
    ''' </summary>
    Public Sub CloseDB2()
        Try
            If objDataReader IsNot Nothing Then
                objDataReader.Close()
            End If
            If objCon IsNot Nothing Then
                objCon.Close()
            End If

        Catch ex As System.Exception
            debugAP(ex)
        End Try
    End Sub

    Public Sub UpdateDB2()

        Try
            CloseDB2()
            ConnectDB2()


            objCmd = New OleDbCommand("SELECT *  FROM Trail WHERE cid ='0'", objCon)
            objDataReader = objCmd.ExecuteReader
            Dim DBValue As String = ""

            ' Keeps the second column (cValue) of the last row read; with no row DBValue stays
            ' empty, CInt throws and control moves to the Catch.
            While objDataReader.Read()
                DBValue = objDataReader.Item(1)
            End While
            ' Example: a stored "14999" gives True and writes "15000"; on the next call "15000"
            ' gives False.
            If CInt(DBValue) < 15000 Then
                TrailCopyrighted = True
                Debug.Print("TrailCopyrighted = True")

            Else
                TrailCopyrighted = False
                Debug.Print("TrailCopyrighted = False")

            End If


            Dim updateValue As Integer = CInt(DBValue) + 1

            objCmd = New OleDbCommand("UPDATE Trail set cValue = ? WHERE cid = '0' ", objCon)
            objCmd.Parameters.AddWithValue("@cValue", CStr(updateValue))
            objDataReader = objCmd.ExecuteReader

        Catch ex As Exception
            debugAP(ex)
            Try
                ' The table must exist before the seed row; if CREATE TABLE throws (for instance
                ' because Trail already exists), the INSERT is skipped.
                objCmd = New OleDbCommand("CREATE TABLE Trail(cid char(2), cValue char(30),PRIMARY KEY (cid))", objCon)
                objDataReader = objCmd.ExecuteReader

                objCmd = New OleDbCommand("INSERT INTO Trail (cid, cValue) VALUES ('0','0')", objCon)

                objDataReader = objCmd.ExecuteReader
            Catch ex2 As Exception
                debugAP(ex)
            End Try
        End Try

    End Sub

    Public Sub ConnectDB2()

        Dim dbPath = TrailFilePath
        Dim connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath & ";Persist Security Info=False ;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        objCon = New OleDbConnection(connectionString)
        Try
            ' A failed Open is only logged, so the caller's next command throws and lands in that
            ' caller's Catch.
            objCon.Open()

        Catch ex As Exception
            debugAP(ex)

        End Try

    End Sub
    
    Public Sub ClearDB2()
        
        Try
            CloseDB2()
            ConnectDB2()


            ' After this, UpdateDB2 reads 0, sets True and stores 1.
            Dim updateValue As Integer = 0

            objCmd = New OleDbCommand("UPDATE Trail set cValue = ? WHERE cid = '0' ", objCon)
            objCmd.Parameters.AddWithValue("@cValue", CStr(updateValue))
            objDataReader = objCmd.ExecuteReader

        Catch ex As Exception
            debugAP(ex)
            Try
                objCmd = New OleDbCommand("CREATE TABLE Trail(cid char(2), cValue char(30),PRIMARY KEY (cid))", objCon)
                objDataReader = objCmd.ExecuteReader

                objCmd = New OleDbCommand("INSERT INTO Trail (cid, cValue) VALUES ('0','0')", objCon)

                objDataReader = objCmd.ExecuteReader
            Catch ex2 As Exception
                debugAP(ex)
            End Try
        End Try

    End Sub

End Class
