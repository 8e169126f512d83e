' Stand-in for ADO (ADODB), which is COM and can't be had here: it hands the calls that the program
' makes on to SQLite through Mono.Data.Sqlite. Only the members that the program calls are here.

Public Enum CursorTypeEnum
    adOpenDynamic = 2
    adOpenStatic = 3
End Enum

Public Enum LockTypeEnum
    adLockUnspecified = -1
    adLockOptimistic = 3
End Enum

Public Enum DataTypeEnum
    adVarWChar = 202
End Enum

Public Enum ParameterDirectionEnum
    adParamInput = 1
End Enum

Public Class Connection
    Friend Baglanti As SqliteConnection
    ' Table and column names by their lower case: Access finds them whatever the case of their letters.
    Private Adlar As New Dictionary(Of String, String)

    ''' <summary>
    ''' Only the Data Source key is read, and the provider and every other key are ignored. ADO's
    ''' Open also takes user, password and options arguments, which this stub lacks.
    ''' </summary>
    Public Sub Open(ConnectionString As String)
        Dim kaynak = Regex.Match(ConnectionString, "Data Source\s*=\s*([^;]+)", RegexOptions.IgnoreCase).Groups(1).Value.Trim()
        Baglanti = New SqliteConnection("Data Source=" & kaynak)
        Baglanti.Open()
        Adlar.Clear()
        Dim tablolar As New List(Of String)
        Using k As New SqliteCommand("select name from sqlite_master where type='table'", Baglanti), o = k.ExecuteReader()
            While o.Read()
                tablolar.Add(o.GetString(0))
            End While
        End Using
        For Each tablo In tablolar
            Adlar(tablo.ToLowerInvariant()) = tablo
            Using k As New SqliteCommand("select * from """ & tablo & """ limit 0", Baglanti), o = k.ExecuteReader()
                For i = 0 To o.FieldCount - 1
                    If Not Adlar.ContainsKey(o.GetName(i).ToLowerInvariant()) Then Adlar(o.GetName(i).ToLowerInvariant()) = o.GetName(i)
                Next
            End Using
        Next
    End Sub

    Public Sub Close()
        If Baglanti IsNot Nothing Then Baglanti.Close()
        Baglanti = Nothing
    End Sub

    ' Writes each table and column name of the statement as the database spells it; quoted text stays.
    Friend Function AdlarıDüzelt(sorgu As String) As String
        Return Regex.Replace(sorgu, "'(?:[^']|'')*'|[\p{L}_][\p{L}\p{N}_]*",
            Function(m) If(m.Value.StartsWith("'") OrElse Not Adlar.ContainsKey(m.Value.ToLowerInvariant()), m.Value, Adlar(m.Value.ToLowerInvariant())))
    End Function
End Class

Public Class Recordset
    Private Tablo As DataTable
    Private Adaptör As SqliteDataAdapter
    Private Oluşturucu As SqliteCommandBuilder
    Private Konum As Integer

    ' A select brings its rows, positioned on the first; any other statement just runs.
    ' Source is the statement's text, or a Command that holds its connection and parameters.
    Public Sub Open(Source As Object, Optional ActiveConnection As Connection = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenDynamic, Optional LockType As LockTypeEnum = LockTypeEnum.adLockOptimistic)
        ' CursorType and LockType are ignored, so any select can be moved through and updated
        ' whatever the caller passes. ADO honours them, and a read-only lock there rejects
        ' updates.
        Dim komut = TryCast(Source, Command)
        If komut Is Nothing Then
            Aç(ActiveConnection, CStr(Source), New Parameters())
        Else
            Aç(komut.ActiveConnection, komut.CommandText, komut.Parameters)
        End If
    End Sub

    Friend Sub Aç(bağlantı As Connection, metin As String, parametreler As Parameters)
        Dim sorgu As New SqliteCommand(bağlantı.AdlarıDüzelt(metin), bağlantı.Baglanti)
        For Each p In parametreler.Liste
            sorgu.Parameters.Add(New SqliteParameter() With {.Value = If(p.Value, DBNull.Value)})
        Next
        Tablo = New DataTable()
        Konum = 0
        If Not Regex.IsMatch(sorgu.CommandText, "^\s*select\b", RegexOptions.IgnoreCase) Then
            sorgu.ExecuteNonQuery()
            Return
        End If
        Adaptör = New SqliteDataAdapter(sorgu)
        Oluşturucu = New SqliteCommandBuilder(Adaptör)
        AddHandler Adaptör.RowUpdated, Sub(s, e)
                                           ' a new row learns the key that SQLite gave it, so that a later Update finds it
                                           If e.StatementType = StatementType.Insert AndAlso Tablo.Columns.Contains("id") Then
                                               Using k As New SqliteCommand("select last_insert_rowid()", bağlantı.Baglanti)
                                                   e.Row("id") = k.ExecuteScalar()
                                               End Using
                                           End If
                                       End Sub
        Adaptör.Fill(Tablo)
    End Sub

    Public Sub Close()
        Tablo = Nothing
        Adaptör = Nothing
        Oluşturucu = Nothing
    End Sub

    Public ReadOnly Property EOF As Boolean
        Get
            Return Konum >= Tablo.Rows.Count
        End Get
    End Property

    Public ReadOnly Property BOF As Boolean
        Get
            Return Konum < 0 OrElse Tablo.Rows.Count = 0
        End Get
    End Property

    Public ReadOnly Property RecordCount As Integer
        Get
            Return Tablo.Rows.Count
        End Get
    End Property

    Public Sub MoveFirst()
        Konum = 0
    End Sub

    Public Sub MoveNext()
        Konum += 1
    End Sub

    Public Sub MoveLast()
        ' On an empty table this sets the position to -1 with no error. ADO raises an error for
        ' MoveLast when there are no records.
        Konum = Tablo.Rows.Count - 1
    End Sub

    Public Sub AddNew()
        Tablo.Rows.Add(Tablo.NewRow())
        Konum = Tablo.Rows.Count - 1
    End Sub

    ' Writes the new or changed rows back to their table.
    Public Sub Update()
        ' This writes every added or changed row of the table, whereas ADO's Update saves only the
        ' current record.
        Adaptör.Update(Tablo)
    End Sub

    Public ReadOnly Property Fields As Fields
        Get
            Return New Fields(Me)
        End Get
    End Property

    Default Public ReadOnly Property Item(Index As Object) As Field
        Get
            Return Fields(Index)
        End Get
    End Property

    Friend ReadOnly Property Satır As DataRow
        Get
            Return Tablo.Rows(Konum)
        End Get
    End Property

    Friend ReadOnly Property Sütun(Index As Object) As DataColumn
        Get
            If TypeOf Index Is String Then Return Tablo.Columns(CStr(Index))
            Return Tablo.Columns(CInt(Index))
        End Get
    End Property
End Class

Public Class Fields
    Private ReadOnly Kayıt As Recordset

    Friend Sub New(kayıt As Recordset)
        Me.Kayıt = kayıt
    End Sub

    Default Public ReadOnly Property Item(Index As Object) As Field
        Get
            Dim sütun = Kayıt.Sütun(Index)
            If sütun Is Nothing Then Throw New ArgumentException("Alan bulunamadı: " & Index.ToString())
            Return New Field(Kayıt, sütun)
        End Get
    End Property
End Class

Public Class Field
    Private ReadOnly Kayıt As Recordset
    Private ReadOnly Sütun As DataColumn

    Friend Sub New(kayıt As Recordset, sütun As DataColumn)
        Me.Kayıt = kayıt
        Me.Sütun = sütun
    End Sub

    ' DBNull for NULL, as ADO gives it.
    Public Property Value As Object
        Get
            Return Kayıt.Satır(Sütun)
        End Get
        Set(value As Object)
            Kayıt.Satır(Sütun) = If(value, DBNull.Value)
        End Set
    End Property
End Class

' A statement with values: each ? in CommandText takes the next appended parameter's value.
Public Class Command
    Public Property ActiveConnection As Connection
    Public Property CommandText As String
    Public ReadOnly Property Parameters As New Parameters()

    ''' <summary>
    ''' Type, Direction and Size are dropped, and only the value is bound, by position. ADO keeps
    ''' all of them on the parameter.
    ''' </summary>
    Public Function CreateParameter(Name As String, Type As DataTypeEnum, Direction As ParameterDirectionEnum, Size As Integer, Value As Object) As Parameter
        Return New Parameter() With {.Name = Name, .Value = Value}
    End Function

    Public Function Execute() As Recordset
        Dim kayıt As New Recordset()
        kayıt.Aç(ActiveConnection, CommandText, Parameters)
        Return kayıt
    End Function
End Class

Public Class Parameters
    Friend ReadOnly Liste As New List(Of Parameter)

    Public Sub Append(Item As Parameter)
        Liste.Add(Item)
    End Sub
End Class

Public Class Parameter
    Public Property Name As String
    Public Property Value As Object
End Class
