' Stand-in for DevExpress XPO (outside code that can't be had): persistent objects kept in SQLite through Mono.Data.Sqlite.
Imports System.Data
Imports System.Globalization
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports DevExpress.Data.Filtering

Namespace DevExpress.Xpo.DB

    ''' <summary>
    ''' Only two options exist here; the XPO AutoCreateOption also has SchemaOnly and
    ''' SchemaAlreadyExists.
    ''' </summary>
    Public Enum AutoCreateOption
        DatabaseAndSchema
        None
    End Enum

End Namespace

Namespace DevExpress.Xpo.DB.Exceptions

    Public Class UnableToOpenDatabaseException
        Inherits Exception

        Public Sub New(ByVal connectionString As String, ByVal innerException As Exception)
            MyBase.New("Unable to open database: " & connectionString, innerException)
        End Sub
    End Class

End Namespace

Namespace DevExpress.Xpo

    ''' <summary>The storage a Session reads and writes (an open SQLite connection); Dispose closes it.</summary>
    Public Interface IDataLayer
        Inherits IDisposable
    End Interface

    Friend NotInheritable Class SqliteDataLayer
        Implements IDataLayer

        Friend ReadOnly Connection As SqliteConnection
        Friend ReadOnly AutoCreate As DB.AutoCreateOption
        Friend ReadOnly KnownTables As New HashSet(Of Type)

        Friend Sub New(ByVal connection As SqliteConnection, ByVal autoCreate As DB.AutoCreateOption)
            Me.Connection = connection
            Me.AutoCreate = autoCreate
        End Sub

        Friend Function Command(ByVal sql As String, ByVal ParamArray values() As Object) As SqliteCommand
            Dim cmd = Connection.CreateCommand()
            cmd.CommandText = sql
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd
        End Function

        ''' <summary>Creates the class's table when it is missing.</summary>
        Friend Sub UpdateTable(ByVal info As PersistentClassInfo)
            Dim cols = info.Members.Select(Function(m) """" & m.Name & """ " & m.SqlType &
                                               If(m Is info.Key, If(m.AutoIncrement, " PRIMARY KEY AUTOINCREMENT", " PRIMARY KEY"), ""))
            ' An existing table is left as it is, so a property added to the class later gets no
            ' column here; the XPO schema update adds missing columns to existing tables.
            Using cmd = Command("CREATE TABLE IF NOT EXISTS """ & info.TableName & """ (" & String.Join(", ", cols) & ")")
                cmd.ExecuteNonQuery()
            End Using
            KnownTables.Add(info.ClassType)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Connection.Dispose()
        End Sub

        ''' <summary>Before a class's table is used: created when this layer may create the schema.</summary>
        Friend Sub EnsureTable(ByVal info As PersistentClassInfo)
            If AutoCreate = DB.AutoCreateOption.DatabaseAndSchema AndAlso Not KnownTables.Contains(info.ClassType) Then
                UpdateTable(info)
            End If
        End Sub
    End Class

    Public NotInheritable Class XpoDefault

        Public Shared Property DataLayer As IDataLayer
        Public Shared Property Session As Session

        ''' <summary>Opens the SQLite database of "XpoProvider=SQLite;Data Source=path". DatabaseAndSchema
        ''' creates the file and the tables as they are needed; None needs an existing file.</summary>
        Public Shared Function GetDataLayer(ByVal connectionString As String, ByVal autoCreateOption As DB.AutoCreateOption) As IDataLayer
            Dim b As New Common.DbConnectionStringBuilder() With {.ConnectionString = connectionString}
            Dim provider As Object = Nothing
            b.TryGetValue("XpoProvider", provider)
            ' Any provider but SQLite is refused here, so a connection string for another database
            ' does not open; XPO chooses among its several providers by this XpoProvider value.
            If Not String.Equals(CStr(provider), "SQLite", StringComparison.OrdinalIgnoreCase) Then
                Throw New DB.Exceptions.UnableToOpenDatabaseException(connectionString,
                    New InvalidOperationException("Unknown or missing XpoProvider: '" & CStr(provider) & "'"))
            End If
            Dim sb As New SqliteConnectionStringBuilder() With {.DataSource = CStr(b("Data Source")),
                .FailIfMissing = autoCreateOption <> DB.AutoCreateOption.DatabaseAndSchema}
            Dim conn As New SqliteConnection(sb.ConnectionString)
            Try
                conn.Open()
            Catch ex As Exception
                conn.Dispose()
                Throw New DB.Exceptions.UnableToOpenDatabaseException(connectionString, ex)
            End Try
            Return New SqliteDataLayer(conn, autoCreateOption)
        End Function
    End Class

    ''' <summary>Marks the key property; autoGenerate gives a new Guid (or, for Integer, the next number) on the first save.</summary>
    <AttributeUsage(AttributeTargets.Property)>
    Public NotInheritable Class KeyAttribute
        Inherits Attribute

        Public ReadOnly Property AutoGenerate As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal autoGenerate As Boolean)
            Me.AutoGenerate = autoGenerate
        End Sub
    End Class

    ''' <summary>Base of the persistent classes: every public read/write property declared below it is a column,
    ''' a property whose type is another persistent class holds that object's key.</summary>
    <TypeDescriptionProvider(GetType(PersistentTypeDescriptionProvider))>
    Public MustInherit Class XPBaseObject

        Private ReadOnly _session As Session
        Friend IsPersisted As Boolean
        Friend IsDeleted As Boolean

        Protected Sub New(ByVal session As Session)
            _session = session
        End Sub

        Public ReadOnly Property Session As Session
            Get
                Return _session
            End Get
        End Property

        Public Sub Save()
            _session.Save(Me)
        End Sub

        Public Sub Delete()
            _session.Delete(Me)
        End Sub
    End Class

    ''' <summary>Persistent base with an Integer key numbered by the database.</summary>
    Public MustInherit Class XPObject
        Inherits XPBaseObject

        Protected Sub New(ByVal session As Session)
            MyBase.New(session)
        End Sub

        ''' <summary>
        ''' Besides Oid, the table here holds only the subclass's own columns; the XPO XPObject also
        ''' stores OptimisticLockField and GCRecord columns.
        ''' </summary>
        <Key(True)>
        Public Property Oid As Integer
    End Class

    ''' <summary>One column of a persistent class.</summary>
    Friend NotInheritable Class PersistentMember
        Friend Prop As PropertyInfo
        Friend Reference As PersistentClassInfo
        Friend AutoGenerate As Boolean
        Friend AutoIncrement As Boolean

        Friend ReadOnly Property Name As String
            Get
                Return Prop.Name
            End Get
        End Property

        Friend ReadOnly Property StoredType As Type
            Get
                Return If(Reference Is Nothing, Prop.PropertyType, Reference.Key.Prop.PropertyType)
            End Get
        End Property

        Friend ReadOnly Property SqlType As String
            Get
                Dim t = StoredType
                If t Is GetType(Integer) Then Return "INTEGER"
                If t Is GetType(Decimal) Then Return "NUMERIC"
                If t Is GetType(Date) Then Return "DATETIME"
                Return "TEXT"
            End Get
        End Property

        ''' <summary>The property's value as stored in its column.</summary>
        Friend Function ToDb(ByVal obj As Object) As Object
            Return ValueToDb(Prop.GetValue(obj, Nothing))
        End Function

        ''' <summary>A value of this property (for a reference, the object) as stored in the column.</summary>
        Friend Function ValueToDb(ByVal value As Object) As Object
            If value Is Nothing Then Return DBNull.Value
            If Reference IsNot Nothing Then Return Reference.Key.ToDb(value)
            value = ConvertTo(value, Prop.PropertyType)
            If TypeOf value Is Guid Then Return value.ToString()
            Return value
        End Function

        Friend Shared Function ConvertTo(ByVal value As Object, ByVal t As Type) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return If(t.IsValueType, Activator.CreateInstance(t), Nothing)
            If t.IsInstanceOfType(value) Then Return value
            If t Is GetType(Guid) Then Return New Guid(value.ToString())
            Return System.Convert.ChangeType(value, t, CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>What the stand-in knows of a persistent class: table, key and columns.</summary>
    Friend NotInheritable Class PersistentClassInfo
        Private Shared ReadOnly cache As New Dictionary(Of Type, PersistentClassInfo)

        Friend ClassType As Type
        Friend Key As PersistentMember
        Friend ReadOnly Members As New List(Of PersistentMember)
        Friend Descriptors As PropertyDescriptorCollection

        Friend ReadOnly Property TableName As String
            Get
                Return ClassType.Name
            End Get
        End Property

        Friend Shared Function IsPersistent(ByVal t As Type) As Boolean
            Return t IsNot Nothing AndAlso GetType(XPBaseObject).IsAssignableFrom(t) AndAlso Not t.IsAbstract
        End Function

        Friend Shared Function [Get](ByVal t As Type) As PersistentClassInfo
            Dim info As PersistentClassInfo = Nothing
            If cache.TryGetValue(t, info) Then Return info
            info = New PersistentClassInfo With {.ClassType = t}
            cache(t) = info
            Dim readOnlyProps As New List(Of PropertyInfo)
            Dim level = t
            While level IsNot GetType(XPBaseObject)
                For Each p In level.GetProperties(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                    If Not p.CanWrite Then
                        readOnlyProps.Add(p)
                        Continue For
                    End If
                    Dim m As New PersistentMember With {.Prop = p}
                    Dim k = p.GetCustomAttribute(Of KeyAttribute)()
                    If k IsNot Nothing Then
                        info.Key = m
                        m.AutoGenerate = k.AutoGenerate
                        m.AutoIncrement = k.AutoGenerate AndAlso p.PropertyType Is GetType(Integer)
                    End If
                    info.Members.Add(m)
                Next
                level = level.BaseType
            End While
            ' Keys first so references to this class (even from itself) can use them.
            For Each m In info.Members
                If IsPersistent(m.Prop.PropertyType) Then m.Reference = [Get](m.Prop.PropertyType)
            Next
            Dim descs As New List(Of PropertyDescriptor)
            For Each m In info.Members
                descs.Add(New PersistentPropertyDescriptor(m, Nothing))
            Next
            For Each p In readOnlyProps
                descs.Add(New PersistentPropertyDescriptor(Nothing, p))
            Next
            info.Descriptors = New PropertyDescriptorCollection(descs.ToArray(), True)
            Return info
        End Function

        Friend Function Member(ByVal name As String) As PersistentMember
            Return Members.First(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Friend Function KeyOf(ByVal obj As Object) As Object
            Return Key.Prop.GetValue(obj, Nothing)
        End Function
    End Class

    ''' <summary>A column as bound controls see it: a reference shows (and takes) the key of the object it points to,
    ''' so lookups whose ValueMember is that key match it. Read-only properties are shown, never stored.</summary>
    Friend NotInheritable Class PersistentPropertyDescriptor
        Inherits PropertyDescriptor

        Private ReadOnly member As PersistentMember
        Private ReadOnly prop As PropertyInfo

        Friend Sub New(ByVal member As PersistentMember, ByVal readOnlyProp As PropertyInfo)
            MyBase.New(If(member IsNot Nothing, member.Prop, readOnlyProp).Name, Nothing)
            Me.member = member
            Me.prop = If(member IsNot Nothing, member.Prop, readOnlyProp)
        End Sub

        Public Overrides ReadOnly Property ComponentType As Type
            Get
                Return prop.DeclaringType
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return member Is Nothing
            End Get
        End Property

        Public Overrides ReadOnly Property PropertyType As Type
            Get
                Return If(member IsNot Nothing, member.StoredType, prop.PropertyType)
            End Get
        End Property

        ''' <summary>
        ''' A reference gives the referenced object's key here, not the object; XPO descriptors give
        ''' the object itself and offer its key under the reference name followed by "!Key".
        ''' </summary>
        Public Overrides Function GetValue(ByVal component As Object) As Object
            Dim v = prop.GetValue(component, Nothing)
            If member IsNot Nothing AndAlso member.Reference IsNot Nothing AndAlso v IsNot Nothing Then
                Return member.Reference.KeyOf(v)
            End If
            Return v
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
            If member.Reference IsNot Nothing Then
                If value IsNot Nothing AndAlso Not member.Prop.PropertyType.IsInstanceOfType(value) Then
                    value = DirectCast(component, XPBaseObject).Session.GetObjectByKey(member.Prop.PropertyType, value)
                End If
                prop.SetValue(component, value, Nothing)
            Else
                prop.SetValue(component, PersistentMember.ConvertTo(value, prop.PropertyType), Nothing)
            End If
            OnValueChanged(component, EventArgs.Empty)
        End Sub

        Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
            Return False
        End Function

        Public Overrides Sub ResetValue(ByVal component As Object)
        End Sub

        Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
            Return False
        End Function
    End Class

    ''' <summary>Gives TypeDescriptor the same properties as the collections' ITypedList.</summary>
    Friend NotInheritable Class PersistentTypeDescriptionProvider
        Inherits TypeDescriptionProvider

        Public Sub New()
            MyBase.New(TypeDescriptor.GetProvider(GetType(Object)))
        End Sub

        Public Overrides Function GetTypeDescriptor(ByVal objectType As Type, ByVal instance As Object) As ICustomTypeDescriptor
            Dim parent = MyBase.GetTypeDescriptor(objectType, instance)
            If Not PersistentClassInfo.IsPersistent(objectType) Then Return parent
            Return New PersistentTypeDescriptor(parent, PersistentClassInfo.Get(objectType))
        End Function

        Private NotInheritable Class PersistentTypeDescriptor
            Inherits CustomTypeDescriptor

            Private ReadOnly info As PersistentClassInfo

            Public Sub New(ByVal parent As ICustomTypeDescriptor, ByVal info As PersistentClassInfo)
                MyBase.New(parent)
                Me.info = info
            End Sub

            Public Overrides Function GetProperties() As PropertyDescriptorCollection
                Return info.Descriptors
            End Function

            Public Overrides Function GetProperties(ByVal attributes() As Attribute) As PropertyDescriptorCollection
                Return info.Descriptors
            End Function
        End Class
    End Class

    ''' <summary>A unit of work on a data layer: one object per stored row (identity map), changes written at once.</summary>
    Public Class Session
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly ownLayer As IDataLayer
        ''' <summary>
        ''' Entries hold strong references, so every object loaded or saved stays in memory as long
        ''' as the session does; the XPO identity map holds weak references by default.
        ''' </summary>
        Private ReadOnly identity As New Dictionary(Of Type, Dictionary(Of Object, XPBaseObject))
        Private ReadOnly collections As New List(Of XPCollection)

        ''' <summary>Works on XpoDefault.DataLayer.</summary>
        Public Sub New()
        End Sub

        Public Sub New(ByVal layer As IDataLayer)
            ownLayer = layer
        End Sub

        ''' <summary>Designer component; works on XpoDefault.DataLayer.</summary>
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ' Change-tracking options the designer sets; every change is written on Save, so they change nothing.
        Public Property IsObjectModifiedOnNonPersistentPropertyChange As Boolean?
        Public Property TrackPropertiesModifications As Boolean

        Private ReadOnly Property Layer As SqliteDataLayer
            Get
                Return DirectCast(If(ownLayer, XpoDefault.DataLayer), SqliteDataLayer)
            End Get
        End Property

        Public ReadOnly Property Connection As IDbConnection
            Get
                Return Layer.Connection
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Creates or completes the table of every persistent class in the assemblies.</summary>
        Public Sub UpdateSchema(ByVal ParamArray assemblies() As Assembly)
            For Each a In assemblies
                For Each t In a.GetTypes().Where(AddressOf PersistentClassInfo.IsPersistent)
                    Layer.UpdateTable(PersistentClassInfo.Get(t))
                Next
            Next
        End Sub

        ''' <summary>Records each persistent class whose table this layer knows in the XPObjectType table.</summary>
        Public Sub CreateObjectTypeRecords()
            Dim l = Layer
            Using cmd = l.Command("CREATE TABLE IF NOT EXISTS ""XPObjectType"" (""OID"" INTEGER PRIMARY KEY AUTOINCREMENT, ""TypeName"" TEXT UNIQUE, ""AssemblyName"" TEXT)")
                cmd.ExecuteNonQuery()
            End Using
            For Each t In l.KnownTables
                Using cmd = l.Command("INSERT OR IGNORE INTO ""XPObjectType"" (""TypeName"", ""AssemblyName"") VALUES (@p0, @p1)", t.FullName, t.Assembly.GetName().Name)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Sub

        Public Function ExecuteNonQuery(ByVal sql As String) As Integer
            Using cmd = Layer.Command(sql)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function FindObject(Of T)(ByVal criteria As CriteriaOperator) As T
            Dim info = PersistentClassInfo.Get(GetType(T))
            ' Only the criteria's property name and value are used, as one equality test on a
            ' column whose name is matched case-insensitively; the XPO FindObject evaluates any
            ' criteria expression.
            Dim m = info.Member(criteria.PropertyName)
            Dim found = Query(info, " WHERE """ & m.Name & """ = @p0 LIMIT 1", m.ValueToDb(criteria.Value))
            Return If(found.Count = 0, Nothing, CType(CObj(found(0)), T))
        End Function

        Public Function GetObjectByKey(Of T)(ByVal key As Object) As T
            Return CType(GetObjectByKey(GetType(T), key), T)
        End Function

        Friend Function GetObjectByKey(ByVal classType As Type, ByVal key As Object) As Object
            If key Is Nothing OrElse TypeOf key Is DBNull Then Return Nothing
            Dim info = PersistentClassInfo.Get(classType)
            key = PersistentMember.ConvertTo(key, info.Key.Prop.PropertyType)
            Dim map = IdentityMap(classType)
            Dim obj As XPBaseObject = Nothing
            If map.TryGetValue(key, obj) Then Return obj
            Dim found = Query(info, " WHERE """ & info.Key.Name & """ = @p0", info.Key.ValueToDb(key))
            Return If(found.Count = 0, Nothing, found(0))
        End Function

        ''' <summary>Saves one persistent object, or each object of a collection.</summary>
        Public Sub Save(ByVal theObject As Object)
            Dim obj = DirectCast(theObject, XPBaseObject)
            If obj.IsDeleted Then Return
            Dim info = PersistentClassInfo.Get(obj.GetType())
            Dim l = Layer
            l.EnsureTable(info)
            If obj.IsPersisted Then
                Dim others = info.Members.Where(Function(m) m IsNot info.Key).ToList()
                Dim sets = others.Select(Function(m, i) """" & m.Name & """ = @p" & (i + 1))
                Dim values = New Object() {info.Key.ToDb(obj)}.Concat(others.Select(Function(m) m.ToDb(obj))).ToArray()
                Using cmd = l.Command("UPDATE """ & info.TableName & """ SET " & String.Join(", ", sets) & " WHERE """ & info.Key.Name & """ = @p0", values)
                    cmd.ExecuteNonQuery()
                End Using
            Else
                If info.Key.AutoGenerate AndAlso info.Key.Prop.PropertyType Is GetType(Guid) AndAlso CType(info.KeyOf(obj), Guid) = Guid.Empty Then
                    info.Key.Prop.SetValue(obj, Guid.NewGuid(), Nothing)
                End If
                Dim cols = info.Members.Where(Function(m) Not m.AutoIncrement).ToList()
                Dim names = cols.Select(Function(m) """" & m.Name & """")
                Dim params = cols.Select(Function(m, i) "@p" & i)
                Using cmd = l.Command("INSERT INTO """ & info.TableName & """ (" & String.Join(", ", names) & ") VALUES (" & String.Join(", ", params) & ")",
                                      cols.Select(Function(m) m.ToDb(obj)).ToArray())
                    cmd.ExecuteNonQuery()
                End Using
                If info.Key.AutoIncrement Then
                    Using cmd = l.Command("SELECT last_insert_rowid()")
                        info.Key.Prop.SetValue(obj, CInt(cmd.ExecuteScalar()), Nothing)
                    End Using
                End If
                obj.IsPersisted = True
                IdentityMap(info.ClassType)(info.KeyOf(obj)) = obj
            End If
        End Sub

        Public Sub Save(ByVal objects As ICollection)
            For Each o In objects.Cast(Of Object)().ToList()
                Save(o)
            Next
        End Sub

        ''' <summary>Deletes the object's row at once and takes it out of this session's collections.</summary>
        Public Sub Delete(ByVal theObject As Object)
            Dim obj = DirectCast(theObject, XPBaseObject)
            If obj.IsDeleted Then Return
            Dim info = PersistentClassInfo.Get(obj.GetType())
            If obj.IsPersisted Then
                ' The row is removed at once here; for XPObject classes, XPO by default only sets
                ' GCRecord and leaves the row in place until PurgeDeletedObjects.
                Using cmd = Layer.Command("DELETE FROM """ & info.TableName & """ WHERE """ & info.Key.Name & """ = @p0", info.Key.ToDb(obj))
                    cmd.ExecuteNonQuery()
                End Using
                IdentityMap(info.ClassType).Remove(info.KeyOf(obj))
            End If
            obj.IsDeleted = True
            For Each c In collections
                c.OnObjectDeleted(obj)
            Next
        End Sub

        Public Sub Delete(ByVal objects As ICollection)
            For Each o In objects.Cast(Of Object)().ToList()
                Delete(o)
            Next
        End Sub

        ''' <summary>Delete removes rows at once, so no row is left marked for deletion.</summary>
        Public Sub PurgeDeletedObjects()
        End Sub

        Friend Function LoadAll(ByVal classType As Type) As List(Of XPBaseObject)
            Return Query(PersistentClassInfo.Get(classType), "")
        End Function

        Friend Sub RegisterCollection(ByVal c As XPCollection)
            collections.Add(c)
        End Sub

        Private Function IdentityMap(ByVal classType As Type) As Dictionary(Of Object, XPBaseObject)
            Dim map As Dictionary(Of Object, XPBaseObject) = Nothing
            If Not identity.TryGetValue(classType, map) Then
                map = New Dictionary(Of Object, XPBaseObject)()
                identity(classType) = map
            End If
            Return map
        End Function

        ''' <summary>Runs SELECT of the class's columns with the given WHERE tail; rows already in the session give their object.</summary>
        Private Function Query(ByVal info As PersistentClassInfo, ByVal tail As String, ByVal ParamArray values() As Object) As List(Of XPBaseObject)
            Dim l = Layer
            l.EnsureTable(info)
            Dim rows As New List(Of Object())
            Dim names = info.Members.Select(Function(m) """" & m.Name & """")
            Using cmd = l.Command("SELECT " & String.Join(", ", names) & " FROM """ & info.TableName & """" & tail, values)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        Dim row(info.Members.Count - 1) As Object
                        r.GetValues(row)
                        rows.Add(row)
                    End While
                End Using
            End Using
            Dim result As New List(Of XPBaseObject)
            Dim map = IdentityMap(info.ClassType)
            Dim keyIndex = info.Members.IndexOf(info.Key)
            Dim fresh As New List(Of KeyValuePair(Of XPBaseObject, Object()))
            For Each row In rows
                Dim key = PersistentMember.ConvertTo(row(keyIndex), info.Key.Prop.PropertyType)
                Dim obj As XPBaseObject = Nothing
                If Not map.TryGetValue(key, obj) Then
                    obj = DirectCast(Activator.CreateInstance(info.ClassType, Me), XPBaseObject)
                    obj.IsPersisted = True
                    info.Key.Prop.SetValue(obj, key, Nothing)
                    map(key) = obj
                    fresh.Add(New KeyValuePair(Of XPBaseObject, Object())(obj, row))
                End If
                result.Add(obj)
            Next
            ' Filled after all are in the map, so references among them resolve to the same objects.
            For Each pair In fresh
                For i = 0 To info.Members.Count - 1
                    Dim m = info.Members(i)
                    If m Is info.Key Then Continue For
                    Dim v As Object
                    If m.Reference IsNot Nothing Then
                        v = GetObjectByKey(m.Prop.PropertyType, pair.Value(i))
                    Else
                        v = PersistentMember.ConvertTo(pair.Value(i), m.Prop.PropertyType)
                    End If
                    m.Prop.SetValue(pair.Key, v, Nothing)
                Next
            Next
            Return result
        End Function
    End Class

    ''' <summary>The objects of one persistent class in a session, as a bindable list (loaded on first use);
    ''' the designer sets ObjectType and Session.</summary>
    Public Class XPCollection
        Inherits Component
        Implements IBindingList, ITypedList, ISupportInitialize

        Private ReadOnly items As New List(Of Object)
        Private loaded As Boolean
        Private initializing As Boolean
        Private _session As Session
        Private _objectType As Type
        Private _loadingEnabled As Boolean = True

        Public Event ListChanged As ListChangedEventHandler Implements IBindingList.ListChanged

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Friend Sub New(ByVal session As Session, ByVal objectType As Type)
            _session = session
            _objectType = objectType
            session.RegisterCollection(Me)
        End Sub

        Public Property Session As Session
            Get
                Return _session
            End Get
            Set(ByVal value As Session)
                _session = value
                value.RegisterCollection(Me)
                Reload()
            End Set
        End Property

        Public Property ObjectType As Type
            Get
                Return _objectType
            End Get
            Set(ByVal value As Type)
                _objectType = value
                Reload()
            End Set
        End Property

        ''' <summary>When False the collection does not read the database.</summary>
        Public Property LoadingEnabled As Boolean
            Get
                Return _loadingEnabled
            End Get
            Set(ByVal value As Boolean)
                If value = _loadingEnabled Then Return
                _loadingEnabled = value
                If value AndAlso Not loaded Then OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
            End Set
        End Property

        Private Sub EnsureLoaded()
            If loaded OrElse initializing OrElse Not _loadingEnabled OrElse _session Is Nothing OrElse _objectType Is Nothing Then Return
            loaded = True
            items.AddRange(_session.LoadAll(_objectType))
        End Sub

        Protected Sub OnListChanged(ByVal e As ListChangedEventArgs)
            RaiseEvent ListChanged(Me, e)
        End Sub

        Friend Sub OnObjectDeleted(ByVal obj As XPBaseObject)
            Dim i = items.IndexOf(obj)
            If i >= 0 Then RemoveAt(i)
        End Sub

        ''' <summary>Reads the objects again from the database (when next used).</summary>
        Public Sub Reload()
            items.Clear()
            loaded = False
            OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
        End Sub

        Public Function Add(ByVal value As Object) As Integer Implements IList.Add
            EnsureLoaded()
            Dim i = items.IndexOf(value)
            If i >= 0 Then Return i
            items.Add(value)
            i = items.Count - 1
            OnListChanged(New ListChangedEventArgs(ListChangedType.ItemAdded, i))
            Return i
        End Function

        Public Sub Remove(ByVal value As Object) Implements IList.Remove
            EnsureLoaded()
            Dim i = items.IndexOf(value)
            If i >= 0 Then RemoveAt(i)
        End Sub

        Private Sub RemoveAt(ByVal index As Integer) Implements IList.RemoveAt
            items.RemoveAt(index)
            OnListChanged(New ListChangedEventArgs(ListChangedType.ItemDeleted, index))
        End Sub

        Public ReadOnly Property Count As Integer Implements ICollection.Count
            Get
                EnsureLoaded()
                Return items.Count
            End Get
        End Property

        Default Public Property Item(ByVal index As Integer) As Object Implements IList.Item
            Get
                EnsureLoaded()
                Return items(index)
            End Get
            Set(ByVal value As Object)
                Throw New NotSupportedException()
            End Set
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Snapshot().GetEnumerator()
        End Function

        Friend Function Snapshot() As List(Of Object)
            EnsureLoaded()
            Return New List(Of Object)(items)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
        End Sub

#Region "IList, IBindingList, ITypedList"

        Private Function Contains(ByVal value As Object) As Boolean Implements IList.Contains
            EnsureLoaded()
            Return items.Contains(value)
        End Function

        Private Function IndexOf(ByVal value As Object) As Integer Implements IList.IndexOf
            EnsureLoaded()
            Return items.IndexOf(value)
        End Function

        Private Sub CopyTo(ByVal array As Array, ByVal index As Integer) Implements ICollection.CopyTo
            EnsureLoaded()
            DirectCast(items, ICollection).CopyTo(array, index)
        End Sub

        Private ReadOnly Property SyncRoot As Object Implements ICollection.SyncRoot
            Get
                Return items
            End Get
        End Property

        Private ReadOnly Property Supported As Boolean Implements IBindingList.AllowEdit, IBindingList.AllowRemove, IBindingList.SupportsChangeNotification
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' Sorting, searching and AddNew are refused here, and ApplySort, Find and AddNew throw;
        ''' the XPO XPCollection supports sorting and adding new objects through its binding list.
        ''' </summary>
        Private ReadOnly Property Unsupported As Boolean Implements IList.IsReadOnly, IList.IsFixedSize, ICollection.IsSynchronized,
            IBindingList.AllowNew, IBindingList.SupportsSearching, IBindingList.SupportsSorting, IBindingList.IsSorted
            Get
                Return False
            End Get
        End Property

        Private ReadOnly Property SortProperty As PropertyDescriptor Implements IBindingList.SortProperty
            Get
                Return Nothing
            End Get
        End Property

        Private ReadOnly Property SortDirection As ListSortDirection Implements IBindingList.SortDirection
            Get
                Return ListSortDirection.Ascending
            End Get
        End Property

        Private Sub Insert(ByVal index As Integer, ByVal value As Object) Implements IList.Insert
            Throw New NotSupportedException()
        End Sub

        Private Sub Clear() Implements IList.Clear
            Throw New NotSupportedException()
        End Sub

        Private Function AddNew() As Object Implements IBindingList.AddNew
            Throw New NotSupportedException()
        End Function

        Private Sub ApplySort(ByVal [property] As PropertyDescriptor, ByVal direction As ListSortDirection) Implements IBindingList.ApplySort
            Throw New NotSupportedException()
        End Sub

        Private Function Find(ByVal [property] As PropertyDescriptor, ByVal key As Object) As Integer Implements IBindingList.Find
            Throw New NotSupportedException()
        End Function

        Private Sub NoIndex(ByVal [property] As PropertyDescriptor) Implements IBindingList.AddIndex, IBindingList.RemoveIndex
        End Sub

        Private Sub RemoveSort() Implements IBindingList.RemoveSort
        End Sub

        Private Function GetItemProperties(ByVal listAccessors() As PropertyDescriptor) As PropertyDescriptorCollection Implements ITypedList.GetItemProperties
            If _objectType Is Nothing Then Return New PropertyDescriptorCollection(Nothing)
            Return PersistentClassInfo.Get(_objectType).Descriptors
        End Function

        Private Function GetListName(ByVal listAccessors() As PropertyDescriptor) As String Implements ITypedList.GetListName
            Return If(_objectType Is Nothing, "", _objectType.Name)
        End Function

#End Region
    End Class

    ''' <summary>All stored objects of T in the session.</summary>
    Public Class XPCollection(Of T)
        Inherits XPCollection
        Implements IEnumerable(Of T)

        Public Sub New(ByVal session As Session)
            MyBase.New(session, GetType(T))
        End Sub

        Public Shadows Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return Snapshot().Cast(Of T)().GetEnumerator()
        End Function
    End Class

End Namespace
