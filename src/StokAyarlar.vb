Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data.SQLite

Public Class StokAyarlar

    ''' <summary>
    ''' A relative file name, so the database is opened in the process's current working directory.
    ''' </summary>
    Public Shared DbName As String = "isisbssstok"
    ''' <summary>
    ''' Built once when the type is initialised; changing DbName later does not change this string.
    ''' </summary>
    Public Shared ConnectionString As String = "Data Source=" + DbName + ";Version=3;"

    Private Sub StokAyarlar_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Save(True) must run before CreateDB, because CreateFile replaces the unreadable file and
        ' the backup copy would be lost.
        If Not IO.File.Exists(DbName) Then
            CreateDB(DbName)
        Else
            Try
                Oku()
            Catch ex As Exception
                Save(True)
                CreateDB(DbName)
            End Try

        End If

        ' The add-tax code comes from DRAVIRIOAyarlar, not this database, so recreating the file
        ' leaves it unchanged.
        btnEkVergiKodu.Text = GetAddTaxCode()

    End Sub

    Private Sub CreateDB(name As String)
        ' CreateFile leaves an empty file in place of any existing one, so every table below is
        ' created fresh.
        SQLiteConnection.CreateFile(name)
        Using sqlite_conn = New SQLiteConnection(ConnectionString)
            sqlite_conn.Open()
            Dim sqlite_cmd As SQLiteCommand
            sqlite_cmd = New SQLiteCommand
            sqlite_cmd.Connection = sqlite_conn
            sqlite_cmd.CommandText = "CREATE TABLE IF NOT EXISTS UnitHizmet (ID INTEGER PRIMARY KEY, ISISBSS nvarchar(50), LOGO nvarchar(50), INFO nvarchar(250))"
            sqlite_cmd.ExecuteNonQuery()
            sqlite_cmd.CommandText = "CREATE TABLE IF NOT EXISTS UnitMalzeme (ID INTEGER PRIMARY KEY, ISISBSS nvarchar(50), LOGO nvarchar(50), INFO nvarchar(250))"
            sqlite_cmd.ExecuteNonQuery()
            sqlite_cmd.CommandText = "CREATE TABLE IF NOT EXISTS Ayarlar (ID INTEGER PRIMARY KEY, TEXT_ nvarchar(50), VALUE_ nvarchar(50))"
            sqlite_cmd.ExecuteNonQuery()
            ' BoslukKaydet only updates this row and never inserts it. An empty VALUE_ means space
            ' cleaning is off.
            sqlite_cmd.CommandText = "INSERT INTO Ayarlar (TEXT_, VALUE_) VALUES ('BosluklariTemizle', '')"
            sqlite_cmd.ExecuteNonQuery()
        End Using
        Oku()
    End Sub

    Private Sub Oku()
        Using sqlite_conn = New SQLiteConnection(ConnectionString)
            sqlite_conn.Open()
            Using sqlite_cmd = New SQLiteCommand("SELECT ID, ISISBSS, LOGO, INFO From UnitHizmet", sqlite_conn)
                Using sqlite_da = New SQLiteDataAdapter(sqlite_cmd)
                    Dim sqlite_dt = New DataTable
                    sqlite_da.Fill(sqlite_dt)
                    hizmetler.DataSource = sqlite_dt
                End Using
            End Using

            Using sqlite_cmd = New SQLiteCommand("SELECT ID, ISISBSS, LOGO, INFO From UnitMalzeme", sqlite_conn)
                Using sqlite_da = New SQLiteDataAdapter(sqlite_cmd)
                    Dim sqlite_dt = New DataTable
                    sqlite_da.Fill(sqlite_dt)
                    malzemeler.DataSource = sqlite_dt
                End Using
            End Using

            BoslukTemizleInit()

            tbBSSGD.Text = GetBSSGD()
        End Using
    End Sub

    ''' <summary>
    ''' dontAsk stops the confirmation prompt when Checked is set from code. It is cleared again
    ''' explicitly because EditValueChanging does not fire when Checked already holds the new value.
    ''' </summary>
    Private Sub BoslukTemizleInit()
        If BoslukTemizle() Then
            dontAsk = True
            NumericUpDown1.Enabled = True
            ' The stored count must lie within the control's 0–10 range, or Value throws. Setting
            ' the same value raises no ValueChanged, so the save-and-reload cycle stops here.
            NumericUpDown1.Value = BoslukTemizleAdet()
            CheckEdit1.Checked = True
            dontAsk = False
        Else
            dontAsk = True
            NumericUpDown1.Enabled = False
            CheckEdit1.Checked = False
            dontAsk = False
        End If
    End Sub

    ''' <summary>
    ''' With isFirst, asks whether to back up the old file. Otherwise it runs after the save dialog
    ''' was cancelled and asks whether to give up.
    ''' </summary>
    Private Sub Save(isFirst As Boolean)
        Dim q As DialogResult
        If isFirst Then
            q = XtraMessageBox.Show("Bilgiler okunamadı. Dosya bozulmuş veya değiştirilmiş olabilir." + Environment.NewLine + "Veritabanı yeniden oluşturulacak!" + Environment.NewLine + Environment.NewLine + "Eski dosyayı kaydetmek istiyor musunuz?", "Dikkat! Bir hata oluştu!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Else
            q = XtraMessageBox.Show("İptal etmek istiyor musunuz?", "Dikkat!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If
        ' And binds tighter than Or: the dialog reopens on Yes to the first question or No to
        ' "cancel?". The method repeats until the user saves or confirms cancelling.
        If q = DialogResult.Yes And isFirst Or q = DialogResult.No And Not isFirst Then
            Dim saveFileDialog1 = New SaveFileDialog
            Dim res = saveFileDialog1.ShowDialog
            If res = DialogResult.OK Then
                System.IO.File.Copy(DbName, saveFileDialog1.FileName)
                XtraMessageBox.Show("Dosya kaydedildi..", "Başarılı", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Save(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A handle of -1 or below is the new-item row, which has no ID yet, so it takes the INSERT
    ''' branch.
    ''' </summary>
    Private Sub hizmetler_RowUpdated(sender As Object, e As RowObjectEventArgs) Handles GridView1.RowUpdated

        If e.RowHandle > -1 Then
            ' Update
            Using sqlite_conn = New SQLiteConnection(ConnectionString)
                sqlite_conn.Open()

                Dim sqlite_cmd = New SQLiteCommand
                sqlite_cmd.Connection = sqlite_conn

                sqlite_cmd.CommandText = "UPDATE UnitHizmet SET ISISBSS = @isisbss, LOGO = @logo, INFO = @info WHERE ID = @id"
                sqlite_cmd.Parameters.AddWithValue("@isisbss", GridView1.GetRowCellValue(e.RowHandle, "ISISBSS"))
                sqlite_cmd.Parameters.AddWithValue("@logo", GridView1.GetRowCellValue(e.RowHandle, "LOGO"))
                sqlite_cmd.Parameters.AddWithValue("@info", GridView1.GetRowCellValue(e.RowHandle, "INFO"))
                sqlite_cmd.Parameters.AddWithValue("@id", GridView1.GetRowCellValue(e.RowHandle, "ID"))
                ' Zero affected rows means no stored row has this ID.
                If sqlite_cmd.ExecuteNonQuery = 0 Then XtraMessageBox.Show("Bir hata oluştu. Kayıt güncellenemedi.", "Dikkat!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Using
        Else
            'Insert
            Using sqlite_conn = New SQLiteConnection(ConnectionString)
                sqlite_conn.Open()

                Dim sqlite_cmd = New SQLiteCommand
                sqlite_cmd.Connection = sqlite_conn

                sqlite_cmd.CommandText = "INSERT INTO UnitHizmet (ISISBSS, LOGO, INFO) VALUES (@isisbss, @logo, @info)"
                sqlite_cmd.Parameters.AddWithValue("@isisbss", GridView1.GetRowCellValue(GridView1.RowCount - 2, "ISISBSS"))
                sqlite_cmd.Parameters.AddWithValue("@logo", GridView1.GetRowCellValue(GridView1.RowCount - 2, "LOGO"))
                sqlite_cmd.Parameters.AddWithValue("@info", GridView1.GetRowCellValue(GridView1.RowCount - 2, "INFO"))
                sqlite_cmd.ExecuteNonQuery()

                ' Reloading picks up the ID that SQLite assigned, so later edits to this row take
                ' the UPDATE branch.
                Oku()
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Same rules as the service table, applied to UnitMalzeme.
    ''' </summary>
    Private Sub malzemeler_RowUpdated(sender As Object, e As RowObjectEventArgs) Handles GridView2.RowUpdated

        If e.RowHandle > -1 Then
            ' Update
            Using sqlite_conn = New SQLiteConnection(ConnectionString)
                sqlite_conn.Open()

                Dim sqlite_cmd = New SQLiteCommand
                sqlite_cmd.Connection = sqlite_conn

                sqlite_cmd.CommandText = "UPDATE UnitMalzeme SET ISISBSS = @isisbss, LOGO = @logo, INFO = @info WHERE ID = @id"
                sqlite_cmd.Parameters.AddWithValue("@isisbss", GridView2.GetRowCellValue(e.RowHandle, "ISISBSS"))
                sqlite_cmd.Parameters.AddWithValue("@logo", GridView2.GetRowCellValue(e.RowHandle, "LOGO"))
                sqlite_cmd.Parameters.AddWithValue("@info", GridView2.GetRowCellValue(e.RowHandle, "INFO"))
                sqlite_cmd.Parameters.AddWithValue("@id", GridView2.GetRowCellValue(e.RowHandle, "ID"))
                If sqlite_cmd.ExecuteNonQuery = 0 Then XtraMessageBox.Show("Bir hata oluştu. Kayıt güncellenemedi.", "Dikkat!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Using
        Else
            'Insert
            Using sqlite_conn = New SQLiteConnection(ConnectionString)
                sqlite_conn.Open()

                Dim sqlite_cmd = New SQLiteCommand
                sqlite_cmd.Connection = sqlite_conn

                sqlite_cmd.CommandText = "INSERT INTO UnitMalzeme (ISISBSS, LOGO, INFO) VALUES (@isisbss, @logo, @info)"
                sqlite_cmd.Parameters.AddWithValue("@isisbss", GridView2.GetRowCellValue(GridView2.RowCount - 2, "ISISBSS"))
                sqlite_cmd.Parameters.AddWithValue("@logo", GridView2.GetRowCellValue(GridView2.RowCount - 2, "LOGO"))
                sqlite_cmd.Parameters.AddWithValue("@info", GridView2.GetRowCellValue(GridView2.RowCount - 2, "INFO"))
                sqlite_cmd.ExecuteNonQuery()

                Oku()
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Set only around changes made from code, so that those changes skip the prompt and are not
    ''' saved again.
    ''' </summary>
    Dim dontAsk As Boolean
    Private Sub CheckEdit1_EditValueChanging(sender As Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles CheckEdit1.EditValueChanging
        If dontAsk Then
            dontAsk = False
        Else
            ' Cancelling keeps the old check state and saves nothing.
            If XtraMessageBox.Show("Bu işlem daha önceki aktarımlarınızı etkileyebilir." + Environment.NewLine + "Yine de devam etmek istiyor musunuz?", "Dikkat!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then e.Cancel = True : Exit Sub
            BoslukKaydet(CBool(e.NewValue))
        End If
    End Sub

    ''' <summary>
    ''' On stores the current count, for example 3 → "3"; off stores "". A count of 0 is stored as
    ''' "0", which still reads as on.
    ''' </summary>
    Private Sub BoslukKaydet(value As Boolean)
        Using sqlite_conn = New SQLiteConnection(ConnectionString)
            sqlite_conn.Open()
            Using sqlite_cmd = New SQLiteCommand("UPDATE Ayarlar SET VALUE_ = @val WHERE TEXT_ = 'BosluklariTemizle'", sqlite_conn)
                sqlite_cmd.Parameters.AddWithValue("@val", If(value, NumericUpDown1.Value, ""))
                sqlite_cmd.ExecuteNonQuery()
            End Using
        End Using
        BoslukTemizleInit()
    End Sub

    ''' <summary>
    ''' Shared so it can be read without this form. A read error or a missing row both count as off.
    ''' </summary>
    Public Shared Function BoslukTemizle() As Boolean
        Try
            Using sqlite_conn = New SQLiteConnection(ConnectionString)
                sqlite_conn.Open()
                Using sqlite_cmd = New SQLiteCommand("SELECT ID, TEXT_, VALUE_ FROM Ayarlar", sqlite_conn)
                    Using sqlite_da = New SQLiteDataAdapter(sqlite_cmd)
                        Dim sqlite_dt = New DataTable
                        sqlite_da.Fill(sqlite_dt)
                        For Each rw As DataRow In sqlite_dt.Rows
                            If rw("TEXT_").ToString = "BosluklariTemizle" Then
                                Return rw("VALUE_").ToString <> ""
                            End If
                        Next
                    End Using
                End Using
            End Using
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns "" if the BSSGD row was never saved or the database cannot be read.
    ''' </summary>
    Public Shared Function GetBSSGD() As String
        Try
            Using sqlite_conn = New SQLiteConnection(ConnectionString)
                sqlite_conn.Open()
                Using sqlite_cmd = New SQLiteCommand("SELECT ID, TEXT_, VALUE_ FROM Ayarlar", sqlite_conn)
                    Using sqlite_da = New SQLiteDataAdapter(sqlite_cmd)
                        Dim sqlite_dt = New DataTable
                        sqlite_da.Fill(sqlite_dt)
                        For Each rw As DataRow In sqlite_dt.Rows
                            If rw("TEXT_").ToString = "BSSGD" Then
                                Return rw("VALUE_").ToString
                            End If
                        Next
                    End Using
                End Using
            End Using
        Catch
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Unlike the other readers this one has no Try, so a database error or a non-numeric value
    ''' reaches the caller. -1 means off or no row.
    ''' </summary>
    Public Shared Function BoslukTemizleAdet() As Integer
        Using sqlite_conn = New SQLiteConnection(ConnectionString)
            sqlite_conn.Open()
            Using sqlite_cmd = New SQLiteCommand("SELECT ID, TEXT_, VALUE_ FROM Ayarlar", sqlite_conn)
                Using sqlite_da = New SQLiteDataAdapter(sqlite_cmd)
                    Dim sqlite_dt = New DataTable
                    sqlite_da.Fill(sqlite_dt)
                    For Each rw As DataRow In sqlite_dt.Rows
                        If rw("TEXT_").ToString = "BosluklariTemizle" Then
                            If rw("VALUE_").ToString = "" Then Return -1
                            Return CInt(rw("VALUE_"))
                        End If
                    Next
                End Using
            End Using
        End Using
        Return -1
    End Function

    ''' <summary>
    ''' Saving always turns cleaning on with the new count.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        BoslukKaydet(True)
    End Sub

    ''' <summary>
    ''' Inserts the BSSGD row on the first save and updates it by ID after that, because CreateDB
    ''' does not seed this row. Empty text is saved as well.
    ''' </summary>
    Private Sub tbBSSGD_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles tbBSSGD.ButtonClick
        Using sqlite_conn = New SQLiteConnection(ConnectionString)
            sqlite_conn.Open()
            Dim sql = "INSERT INTO Ayarlar (TEXT_, VALUE_) VALUES ('BSSGD', @value)"
            Dim rowId As Object = Nothing
            Using sqlite_cmd As New SQLiteCommand("SELECT ID, TEXT_, VALUE_ FROM Ayarlar WHERE TEXT_ = 'BSSGD'", sqlite_conn)
                Using reader As SQLiteDataReader = sqlite_cmd.ExecuteReader
                    If reader.Read Then sql = "UPDATE Ayarlar SET VALUE_ = @value WHERE ID = @id" : rowId = reader(0)
                End Using
            End Using
            Using sqlite_cmd As New SQLiteCommand(sql, sqlite_conn)
                sqlite_cmd.Parameters.AddWithValue("@value", tbBSSGD.Text)
                If rowId IsNot Nothing Then sqlite_cmd.Parameters.AddWithValue("@id", rowId)
                If sqlite_cmd.ExecuteNonQuery = 0 Then
                    XtraMessageBox.Show("Bir hata oluştu. Kayıt güncellenemedi.")
                Else
                    XtraMessageBox.Show("Kayıt güncellendi.")
                End If
            End Using
        End Using
    End Sub

    Private Sub btnEkVergiKodu_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnEkVergiKodu.ButtonClick
        DRAVIRIOAyarlar.Write("ADDTAX", btnEkVergiKodu.Text)
    End Sub

    Public Shared Function GetAddTaxCode() As String
        Return DRAVIRIOAyarlar.Read("ADDTAX")
    End Function
End Class
