Imports System.Security.Cryptography
Imports System.Text
Imports System.Data
''' <summary>
''' Public fields here are globally visible across the program without qualification, so any form
''' can read or set them.
''' </summary>
Module Module1
    Public uid As String
    Public isok As Boolean
    Public islogin As Boolean
    Public userQx As String
    Public logineduser As String
    Public myLoginfrm As New login
    ''' <summary>
    ''' Shows the login form modally first; the main form starts its message loop only if islogin is
    ''' True once that dialog closes, otherwise Main returns and the program ends.
    ''' </summary>
    Public Sub Main()
        myLoginfrm.ShowDialog()
        If islogin Then
            Application.Run(New Mainform)
        End If
    End Sub
    ''' <summary>
    ''' Wraps one lazily opened OleDb connection to the Access database named in constr; each Run
    ''' method opens it if needed and leaves it open until Close or Dispose.
    ''' </summary>
    Public Class DataBase
        Implements IDisposable
        Private oledbConn As System.Data.OleDb.OleDbConnection = Nothing
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Shared by every DataBase instance; the Data Source is a relative path, so it resolves
        ''' against the current working directory.
        ''' </summary>
        Public Shared constr As String = "Provider=Microsoft.jet.oledb.4.0;User Id=admin;Password=;Data Source=db1.mdb"
        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(True)
        End Sub
        Protected Sub Dispose(ByVal disposing As Boolean)
            If Not disposing Then
                Return
            End If
            If oledbConn IsNot Nothing Then
                oledbConn.Dispose()
                oledbConn = Nothing
            End If
        End Sub
        ''' <summary>
        ''' Creates and opens a connection only when none is held, so repeated calls reuse the same
        ''' open connection.
        ''' </summary>
        Public Sub Open()
            If (oledbConn Is Nothing) Then
                oledbConn = New System.Data.OleDb.OleDbConnection(constr)
                oledbConn.Open()
            End If
        End Sub
        Public Sub Close()
            If Not (oledbConn Is Nothing) Then
                oledbConn.Close()
                ' Dropping the reference lets a later Open build a new connection.
                oledbConn = Nothing
            End If
        End Sub
        Public Function RunSelectSQL(ByVal sSQLString As String) As System.Data.DataView
            Me.Open()
            Dim ds As New DataSet
            Dim oledbDA As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sSQLString, oledbConn)
            oledbDA.Fill(ds)
            ' Only the first table filled from the query is returned, as its default view.
            Return ds.Tables(0).DefaultView
        End Function
        Public Function RunDelOrInsSQL(ByVal sSQLString As String)
            Me.Open()
            Dim MyCommand As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand(sSQLString, oledbConn)
            MyCommand.ExecuteNonQuery()
        End Function
        Public Function RunSelectSqlReTable(ByVal sSQLString As String) As Data.DataTable
            Me.Open()
            Dim ds As New DataSet
            Dim oledbDA As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sSQLString, oledbConn)
            oledbDA.Fill(ds)
            Return ds.Tables(0)
        End Function
        ''' <summary>
        ''' Hashes the UTF-8 bytes of strSource with MD5 and renders the bytes as lowercase hex;
        ''' Code 16 takes the eight middle bytes 4 to 11, Code 32 all sixteen, and any other value
        ''' also every byte of the hash.
        ''' </summary>
        Public Shared Function MD5(ByVal strSource As String, ByVal Code As Short) As String
            Dim i As Integer
            Dim md5str As String
            Dim temp(), pwdBytes() As Byte
            temp = New UTF8Encoding().GetBytes(strSource)
            pwdBytes = CType(CryptoConfig.CreateFromName("MD5"), HashAlgorithm).ComputeHash(temp)
            Select Case Code
                Case 16
                    For i = 4 To 11
                        md5str = md5str & Hex(pwdBytes(i)).ToLower
                    Next
                Case 32
                    For i = 0 To 15
                        md5str = md5str & Hex(pwdBytes(i)).ToLower
                    Next
                Case Else
                    For i = 0 To pwdBytes.Length - 1
                        md5str = md5str & Hex(pwdBytes(i)).ToLower
                    Next
            End Select
            Return md5str
        End Function
    End Class
End Module
