' Holds process-wide shared state for the browser (display flags, paths, the connection string,
' the current book, chapter and verse, and fetched verse text) and wraps OleDb access to the CUVPY
' table. Reads either load the whole table or a search result into a DataSet, or copy one verse's
' Verse and VersePY into the shared strVerse and strVersePY fields. Writes call saved procedures
' with positional parameters. Several methods read controls on the Browser form directly.
' VerseUpdateItem and VerseGetItem build the key from strBookNr, the chapter box and a verse
' number, so strBookNr must be set before they are called.
Imports System.Data.OleDb

''' <summary>
''' All fields are Shared, so every instance and every caller sees the same values; the methods only
''' touch shared state, the database and Browser controls.
''' </summary>
Public Class DBTier

    ''' <summary>
    ''' Of these display flags, only KJVOnOffFlag starts at 1.
    ''' </summary>
    Public Shared pyOnOffFlag As Integer = 0
    Public Shared cwOnOffFlag As Integer = 0
    Public Shared KJVOnOffFlag As Integer = 1
    Public Shared CUVOnOffFlag As Integer = 0
    Public Shared PaPYOnOffFlag As Integer = 0
    Public Shared inVerseIDmin As String
    Public Shared inVerseIDmax As String

    ''' <summary>
    ''' This must be assigned before any method here, or Browser.showKJV_PY, opens a connection.
    ''' </summary>
    Public Shared connectionString As String

    Public Shared xmlPath As String
    Public Shared xmlBMPath As String
    Public Shared xmlLSPath As String

    Public Shared helpPath As String

    ''' <summary>
    ''' strBookNr is the leading part of the VerseID built in VerseUpdateItem and VerseGetItem;
    ''' those methods overwrite strChapterNr with the padded chapter each time they run.
    ''' </summary>
    Public Shared strBookNr As String
    Public Shared strChapterNr As String
    Public Shared strVerseNr As String
    ''' <summary>
    ''' VerseGetItem and VerseIDGetItem store their results here, and the values stay unchanged when
    ''' a lookup fails.
    ''' </summary>
    Public Shared strVerse As String
    Public Shared strVersePY As String

    Public Shared seekVerse As String
    Public Shared seekVersePY As String

    ''' <summary>
    ''' VerseIDUpdate writes these two values to the row given by its VerseID argument.
    ''' </summary>
    Public Shared strIDVerse As String
    Public Shared strIDVersePY As String

    Public Shared gstrVerseID() As String
    Public Shared gstrVerse() As String
    Public Shared gstrVersePY() As String

    Public Shared pyinW() As String
    Public Shared pyinWB() As String

    ''' <summary>
    ''' VerseSearch sets countTable to the number of rows it found.
    ''' </summary>
    Public Shared totalChapNbr As Integer
    Public Shared countTable As Integer
    Public Shared countVNbr As Integer
    Public Shared foundFlagChk As Integer
    Public Shared seekMatchFlag As Integer
    Public Shared replacedFlag As Integer

    ''' <summary>
    ''' Browser.showKJV_PY reads this flag: zero shows the Verse column and any other value shows
    ''' VerseS.
    ''' </summary>
    Public Shared cfontSimpFlag As Integer
   

    ''' <summary>
    ''' Fill opens and closes the connection itself, so the whole CUVPY table is loaded into a
    ''' DataSet table named CUVPY with no explicit Open call.
    ''' </summary>
    Function VersesList() As DataSet

        Dim VersesListSQL As String
        Dim dsVersesList As DataSet
        Dim objConn As OleDbConnection
        Dim objCMD As OleDbDataAdapter

        VersesListSQL = "SELECT * FROM CUVPY;"

        objConn = New OleDbConnection(connectionString)
        objCMD = New OleDbDataAdapter(VersesListSQL, objConn)
        dsVersesList = New DataSet()

        objCMD.Fill(dsVersesList, "CUVPY")

        Return dsVersesList

    End Function

    ''' <summary>
    ''' The three parameters are passed to procVersesAddItem by position, so the order of the Add
    ''' calls must match the procedure's parameter order.
    ''' </summary>
    Sub VersesAddItem(ByVal VNbr As Integer, ByVal Verse As String, ByVal VersePY As String)

        Dim cmd As New OleDbCommand
        Dim paramVNbr As New OleDbParameter
        Dim paramVerse As New OleDbParameter
        Dim paramVersePY As New OleDbParameter
        Dim objConn As OleDbConnection

        objConn = New OleDbConnection(connectionString)
        cmd.Connection = objConn

        ' stored procedure
        With paramVNbr
            .ParameterName = "VNbr"
            .OleDbType = OleDbType.VarChar
            .Value = VNbr                    ' key
        End With
        cmd.Parameters.Add(paramVNbr)

        With paramVerse
            .ParameterName = "Verse"
            .OleDbType = OleDbType.VarChar
            .Value = Verse
        End With
        cmd.Parameters.Add(paramVerse)

        With paramVersePY
            .ParameterName = "VersePY"
            .OleDbType = OleDbType.VarChar
            .Value = VersePY
        End With
        cmd.Parameters.Add(paramVersePY)

        cmd.CommandText = "EXECUTE procVersesAddItem"
        ' EXECUTE sp command
        objConn.Open()
        cmd.ExecuteNonQuery()
        objConn.Close()

    End Sub

    Sub VerseUpdateItem(ByVal TableName As String, ByVal VNbr As String, ByVal Verse As String, ByVal VersePY As String)

        Dim cmd As New OleDbCommand
        Dim paramVerseID As New OleDbParameter
        Dim paramVerse As New OleDbParameter
        Dim paramVersePY As New OleDbParameter
        Dim objConn As OleDbConnection
        Dim highVerseNr As String
        Dim VerseID As String

        objConn = New OleDbConnection(connectionString)
        cmd.Connection = objConn

        ' The chapter is taken from the Browser form's ChapterNr text and left-padded to three
        ' characters. For example, "3" becomes "003" and "12" becomes "012"; text of three or more
        ' characters is used as it is.
        strChapterNr = Browser.ChapterNr.Text
        Select Case Len(strChapterNr)
            Case 1
                strChapterNr = "00" + strChapterNr
            Case 2
                strChapterNr = "0" + strChapterNr
            Case Else
        End Select

        ' The verse number is padded the same way, so 16 becomes "016" and 5 becomes "005".
        highVerseNr = Convert.ToString(VNbr)
        Select Case Len(highVerseNr)
            Case 1
                highVerseNr = "00" + highVerseNr
            Case 2
                highVerseNr = "0" + highVerseNr
            Case Else
        End Select

        ' For a chapter of 3 and a verse of 16, the key is strBookNr followed by "003016".
        VerseID = strBookNr + strChapterNr + highVerseNr

        ' stored procedure
        With paramVerseID
            .ParameterName = "inVerseID"
            .OleDbType = OleDbType.VarChar
            .Value = VerseID
        End With
        cmd.Parameters.Add(paramVerseID)

        With paramVerse
            .ParameterName = "inVerse"
            .OleDbType = OleDbType.VarChar
            .Value = Verse
        End With
        cmd.Parameters.Add(paramVerse)

        With paramVersePY
            .ParameterName = "inVersePY"
            .OleDbType = OleDbType.VarChar
            .Value = VersePY
        End With
        cmd.Parameters.Add(paramVersePY)

        ' An empty VersePY runs only procUpdateVerse, whatever Verse holds. An empty Verse with a
        ' non-empty VersePY runs only procUpdateVersePY.
        If VersePY = "" Then
            cmd.CommandText = "EXECUTE procUpdateVerse"
            ' EXECUTE sp command
            objConn.Open()
            cmd.ExecuteNonQuery()
            objConn.Close()
        Else
            If Verse = "" Then
                cmd.CommandText = "EXECUTE procUpdateVersePY"
                ' EXECUTE sp command
                objConn.Open()
                cmd.ExecuteNonQuery()
                objConn.Close()
            Else
                ' When both texts are given, the two procedures run one after the other on the
                ' same command and parameters, and the connection is opened and closed around each
                ' call.
                If VersePY <> "" And Verse <> "" Then  'run both updates
                    cmd.CommandText = "EXECUTE procUpdateVerse"
                    ' EXECUTE sp command
                    objConn.Open()
                    cmd.ExecuteNonQuery()
                    objConn.Close()

                    cmd.CommandText = "EXECUTE procUpdateVersePY"
                    ' EXECUTE sp command
                    objConn.Open()
                    cmd.ExecuteNonQuery()
                    objConn.Close()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' The VerseID is bound here as an Integer key; the other calls bind it as text.
    ''' </summary>
    Sub VersesDeleteItem(ByVal VerseID As Integer)

        Dim cmd As New OleDbCommand
        Dim paramVerseID As New OleDbParameter
        Dim objConn As OleDbConnection

        objConn = New OleDbConnection(connectionString)
        cmd.Connection = objConn

        With paramVerseID
            .ParameterName = "inVerseID"
            .OleDbType = OleDbType.Integer

            .Value = VerseID
        End With

        cmd.Parameters.Add(paramVerseID)
        cmd.CommandText = "EXECUTE procVersesDeleteItem"
        objConn.Open()
        cmd.ExecuteNonQuery()
        objConn.Close()

    End Sub

    ''' <summary>
    ''' The key is built exactly as in VerseUpdateItem, and the fetched texts go into the shared
    ''' strVerse and strVersePY fields instead of being returned.
    ''' </summary>
    Sub VerseGetItem(ByVal VNbr As Integer)
        Dim objConn As OleDbConnection
        Dim objCommand As OleDbCommand
        Dim objDataReader As OleDbDataReader
        Dim strSQLSearch As String
        Dim highVerseNr As String
        Dim VerseID As String

        strChapterNr = Browser.ChapterNr.Text
        Select Case Len(strChapterNr)
            Case 1
                strChapterNr = "00" + strChapterNr
            Case 2
                strChapterNr = "0" + strChapterNr
            Case Else
        End Select

        highVerseNr = Convert.ToString(VNbr)
        Select Case Len(highVerseNr)
            Case 1
                highVerseNr = "00" + highVerseNr
            Case 2
                highVerseNr = "0" + highVerseNr
            Case Else
        End Select

        VerseID = strBookNr + strChapterNr + highVerseNr

        ' Only the first matching row is read, and columns 1 and 2 of this SELECT are Verse and
        ' VersePY.
        strSQLSearch = "SELECT VerseID, Verse, VersePY FROM CUVPY WHERE VerseID= ?"

        objCommand = New OleDbCommand(strSQLSearch)
        objCommand.Parameters.AddWithValue("VerseID", If(VerseID, ""))
        objConn = New OleDbConnection(connectionString)

        Try

            objConn.Open()
            objCommand.Connection = objConn

            objDataReader = objCommand.ExecuteReader( _
                CommandBehavior.SingleResult)

            ' If no row matches, Read returns False and GetString throws. The catch closes the
            ' connection and shows the message, and strVerse and strVersePY keep their earlier
            ' values. Only the first matching row is read.
            objDataReader.Read()
            strVerse = (objDataReader.GetString(1))

            strVersePY = (objDataReader.GetString(2))

            objConn.Close()

        Catch ex As Exception
            objConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works like VerseGetItem, but the caller supplies a complete VerseID. A missing row or a
    ''' failure shows the exception message and leaves strVerse and strVersePY unchanged.
    ''' </summary>
    Sub VerseIDGetItem(ByVal VerseID As String)
        Dim objConn As OleDbConnection
        Dim objCommand As OleDbCommand
        Dim objDataReader As OleDbDataReader
        Dim strSQLSearch As String

        strSQLSearch = "SELECT VerseID, Verse, VersePY FROM CUVPY WHERE VerseID= ?"

        objCommand = New OleDbCommand(strSQLSearch)
        objCommand.Parameters.AddWithValue("VerseID", If(VerseID, ""))
        objConn = New OleDbConnection(connectionString)

        Try

            objConn.Open()
            objCommand.Connection = objConn

            objDataReader = objCommand.ExecuteReader( _
                CommandBehavior.SingleResult)

            objDataReader.Read()
            strVerse = (objDataReader.GetString(1))

            strVersePY = (objDataReader.GetString(2))

            objConn.Close()

        Catch ex As Exception
            objConn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The texts come from the shared strIDVerse and strIDVersePY, not from arguments. Inside this
    ''' method, the local strVerse and strVersePY hide the shared fields of the same name, so the
    ''' shared fields are not changed here.
    ''' </summary>
    Sub VerseIDUpdate(ByVal TableName As String, ByVal VerseID As String)

        Dim cmd As New OleDbCommand
        Dim paramVerseID As New OleDbParameter
        Dim paramVerse As New OleDbParameter
        Dim paramVersePY As New OleDbParameter
        Dim objConn As OleDbConnection
        Dim strVerseID As String
        Dim strVerse As String
        Dim strVersePY As String
     
        objConn = New OleDbConnection(connectionString)
        cmd.Connection = objConn

        strVerseID = VerseID
        strVerse = strIDVerse
        strVersePY = strIDVersePY

        ' stored procedure
        With paramVerseID
            .ParameterName = "inVerseID"
            .OleDbType = OleDbType.VarChar
            .Value = strVerseID
        End With
        cmd.Parameters.Add(paramVerseID)

        With paramVerse
            .ParameterName = "inVerse"
            .OleDbType = OleDbType.VarChar
            .Value = strVerse
        End With
        cmd.Parameters.Add(paramVerse)

        With paramVersePY
            .ParameterName = "inVersePY"
            .OleDbType = OleDbType.VarChar
            .Value = strVersePY
        End With
        cmd.Parameters.Add(paramVersePY)

        ' This uses the same branching as VerseUpdateItem: an empty PY text runs only
        ' procUpdateVerse, an empty verse text runs only procUpdateVersePY, and when both are set
        ' both procedures run in that order.
        If strVersePY = "" Then
            cmd.CommandText = "EXECUTE procUpdateVerse"
            ' EXECUTE sp command
            objConn.Open()
            cmd.ExecuteNonQuery()
            objConn.Close()
        Else
            If strVerse = "" Then
                cmd.CommandText = "EXECUTE procUpdateVersePY"
                ' EXECUTE sp command
                objConn.Open()
                cmd.ExecuteNonQuery()
                objConn.Close()
            Else
                If strVersePY <> "" And strVerse <> "" Then  'run both updates
                    cmd.CommandText = "EXECUTE procUpdateVerse"
                    ' EXECUTE sp command
                    objConn.Open()
                    cmd.ExecuteNonQuery()
                    objConn.Close()

                    cmd.CommandText = "EXECUTE procUpdateVersePY"
                    ' EXECUTE sp command
                    objConn.Open()
                    cmd.ExecuteNonQuery()
                    objConn.Close()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' The Browser form's txtCW and txtPY boxes decide which columns are filtered; the search
    ''' values themselves come from the two arguments.
    ''' </summary>
    Public Function VerseSearch(ByVal VerseSeek As String, ByVal VerseSeekPY As String) As DataSet

        Dim BrowseSQL As String
        Dim dsSearch As DataSet
        Dim objConn As OleDbConnection
        Dim objCMD As OleDbDataAdapter

        ' - - - - - - - - - - - - - - - - - - - - - - 
        BrowseSQL = ""

        If Browser.txtCW.Text <> "" And Browser.txtPY.Text = "" Then
            ' In this SQL, InStr(1, column, ?) > 0 keeps rows whose column contains the search
            ' text anywhere.
            BrowseSQL = "SELECT * FROM CUVPY WHERE  InStr(1, Verse, ? ) > 0"
        ElseIf Browser.txtCW.Text = "" And Browser.txtPY.Text <> "" Then
            BrowseSQL = "SELECT * FROM CUVPY WHERE  InStr(1, VersePY, ? ) > 0"
        ElseIf Browser.txtCW.Text <> "" And Browser.txtPY.Text <> "" Then
            BrowseSQL = "SELECT * FROM CUVPY WHERE  InStr(1, Verse, ? ) > 0 AND InStr(1, VersePY, ? ) > 0"
        End If
        ' - - - - - - - - - - - - - - - - - - - - - - 

        objConn = New OleDbConnection(connectionString)
        objCMD = New OleDbDataAdapter(BrowseSQL, objConn)
        ' "Verse, ?" does not occur inside "VersePY, ?", so each parameter is added only when its
        ' own clause is in the query. The Verse parameter is added first, which matches its
        ' position in the combined query.
        If InStr(BrowseSQL, "Verse, ?") > 0 Then
            objCMD.SelectCommand.Parameters.AddWithValue("VerseSeek", If(VerseSeek, ""))
        End If
        If InStr(BrowseSQL, "VersePY, ?") > 0 Then
            objCMD.SelectCommand.Parameters.AddWithValue("VerseSeekPY", If(VerseSeekPY, ""))
        End If
        dsSearch = New DataSet()

        objCMD.Fill(dsSearch, "CUVPY")

        ' The row count is also stored in the shared countTable for callers that read it after the
        ' search.
        countTable = dsSearch.Tables("CUVPY").Rows.Count

        Return dsSearch

    End Function

  
End Class
