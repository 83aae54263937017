Imports System.Globalization
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography
Imports System.Text
Imports SOLRETOR.Data

Namespace Global.SOLRETOR.Core

    Public Module Converter

        ''' <summary>
        ''' One column per public property, named after it. Value-type and String properties keep
        ''' their type; any other property keeps the object itself (TRANSACTIONS stays the list),
        ''' and a non-collection one also gives a column per simple member, e.g. "CLIENT.CODE".
        ''' </summary>
        <Extension>
        Public Function List2DataTable(Of T)(list As IEnumerable(Of T)) As DataTable
            Dim table As New DataTable(GetType(T).Name)
            Dim kolonlar As New List(Of Tuple(Of PropertyInfo, PropertyInfo))
            For Each p In Ozellikler(GetType(T))
                kolonlar.Add(Tuple.Create(p, CType(Nothing, PropertyInfo)))
                If Not Basit(p.PropertyType) AndAlso Not GetType(IEnumerable).IsAssignableFrom(p.PropertyType) Then
                    Dim ust = p
                    kolonlar.AddRange(Ozellikler(p.PropertyType).Where(Function(s) Basit(s.PropertyType)).Select(Function(s) Tuple.Create(ust, s)))
                End If
            Next
            For Each k In kolonlar
                Dim tip = If(k.Item2, k.Item1).PropertyType
                table.Columns.Add(If(k.Item2 Is Nothing, k.Item1.Name, k.Item1.Name & "." & k.Item2.Name),
                                  If(Basit(tip), If(Nullable.GetUnderlyingType(tip), tip), GetType(Object)))
            Next
            For Each item In list
                table.Rows.Add(kolonlar.Select(Function(k)
                                                   Dim v = k.Item1.GetValue(item, Nothing)
                                                   If k.Item2 IsNot Nothing AndAlso v IsNot Nothing Then v = k.Item2.GetValue(v, Nothing)
                                                   Return If(v, DBNull.Value)
                                               End Function).ToArray())
            Next
            Return table
        End Function

        ''' <summary>
        ''' Logo's packed time: hour*2^24 + minute*2^16 + second*256, so 14:30:15 gives "236850944".
        ''' </summary>
        Public Function TimeSpan2LOGOTime(t As TimeSpan) As String
            Return (t.Hours * 16777216 + t.Minutes * 65536 + t.Seconds * 256).ToString()
        End Function

        Private Function Ozellikler(t As Type) As IEnumerable(Of PropertyInfo)
            Return t.GetProperties().Where(Function(p) p.GetIndexParameters().Length = 0)
        End Function

        Private Function Basit(t As Type) As Boolean
            Return t.IsValueType OrElse t Is GetType(String)
        End Function

    End Module

    ''' <summary>
    ''' AES with key and IV derived from the key text; the cipher text is Base64. Decrypt throws
    ''' when the text was not made with the same key.
    ''' </summary>
    Public NotInheritable Class Cryptography

        Public Shared Function Encrypt(plain As String, key As String) As String
            Using aes = Anahtar(key), enc = aes.CreateEncryptor()
                Dim b = Encoding.UTF8.GetBytes(plain)
                Return Convert.ToBase64String(enc.TransformFinalBlock(b, 0, b.Length))
            End Using
        End Function

        Public Shared Function Decrypt(cipher As String, key As String) As String
            Using aes = Anahtar(key), dec = aes.CreateDecryptor()
                Dim b = Convert.FromBase64String(cipher)
                Return Encoding.UTF8.GetString(dec.TransformFinalBlock(b, 0, b.Length))
            End Using
        End Function

        Private Shared Function Anahtar(key As String) As SymmetricAlgorithm
            Dim aes = System.Security.Cryptography.Aes.Create()
            Using kdf As New Rfc2898DeriveBytes(key, Encoding.UTF8.GetBytes("SOLRETOR.Core"), 1000)
                aes.Key = kdf.GetBytes(32)
                aes.IV = kdf.GetBytes(16)
            End Using
            Return aes
        End Function

    End Class

    Public Module Genel

        ''' <summary>
        ''' The Logo database of the firm and period chosen at login, on the program's SQL Server
        ''' (the connection string sqlservermodul gives SOLRETORXmlReader). Built afresh on each use,
        ''' so it follows a change of firm or period.
        ''' </summary>
        Public ReadOnly Property Sql As LogoSql
            Get
                Return New LogoSql(Global.JALLEREN.SOLRETORXmlReader.ConnectionString,
                                   CInt(Val(Split(Global.JALLEREN.sqlservermodul.firma, "-")(0))),
                                   CInt(Val(Split(Global.JALLEREN.sqlservermodul.donem, "-")(0))))
            End Get
        End Property

    End Module

    ''' <summary>
    ''' What the Logo XML writers share.
    ''' </summary>
    Friend NotInheritable Class LogoXml

        ''' <summary>
        ''' Sales invoice types (2, 3, 7, 8, 9, 10, 14) go under SALES_INVOICES, the rest under
        ''' PURCHASE_INVOICES. A file has one root, so the writers take it from the first invoice,
        ''' as the program's own invoice export does.
        ''' </summary>
        Friend Shared Function FaturaKoku(trcode As Integer) As String
            Return If({2, 3, 7, 8, 9, 10, 14}.Contains(trcode), "SALES_INVOICES", "PURCHASE_INVOICES")
        End Function

        Friend Shared Function Tarih(d As Date) As String
            Return d.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Nothing for an empty text, so the element is left out.
        ''' </summary>
        Friend Shared Function Eleman(ad As String, deger As String) As XElement
            Return If(String.IsNullOrEmpty(deger), Nothing, New XElement(ad, deger))
        End Function

        Friend Shared Sub Kaydet(kok As XElement, fileName As String)
            Dim doc As New XDocument(New XDeclaration("1.0", "ISO-8859-9", "no"), kok)
            doc.Save(fileName)
        End Sub

    End Class

End Namespace
