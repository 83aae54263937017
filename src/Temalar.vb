''' <summary>
''' Lets the user pick a DevExpress skin from a list and applies it to the whole application through
''' UserLookAndFeel.Default. On load, temayukle fills the shared tema table, which pairs each shown
''' label with its skin name, and fills the list box from the labels. imagessifirla then gives every
''' item the unmarked image, and imagesbul marks the item whose skin is the current one.
''' Double-click, Enter in the list or SimpleButton1 each apply the selected row's skin and move the
''' mark to that item. List position i matches table row i + 1, so the list order and the table
''' order must stay the same.
''' </summary>
Public Class temalar
    ''' <summary>
    ''' Rows 1 to 24 are filled; row 0 and rows 25 to 50 stay empty. Column 1 holds the label shown
    ''' in the list, column 2 the DevExpress skin name, and column 0 is not used.
    ''' </summary>
    Dim tema(50, 2) As String

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    Private Sub temalar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub temalar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters: imagessifirla and imagesbul index items 0 to 23, so the list must be
        ' filled first.
        temayukle()
        imagessifirla()
        imagesbul()
    End Sub
    Sub temayukle() 'tema isimleri ve skin numaralarını yüklüyorum.
        tema(1, 1) = "Standart"
        tema(2, 1) = "Office 2013"
        tema(3, 1) = "Ofis 2013 (Koyu Gri)"
        tema(4, 1) = "Ofis 2013 (Açık Gri)"
        tema(5, 1) = "Ofis 2010 (Mavi)"
        tema(6, 1) = "Ofis 2010 (Siyah)"
        tema(7, 1) = "Ofis 2010 (Gümüş)"
        tema(8, 1) = "Ofis 2007 (Siyah)"
        tema(9, 1) = "Ofis 2007 (Mavi)"
        tema(10, 1) = "Ofis 2007 (Yeşil)"
        tema(11, 1) = "Ofis 2007 (Pembe)"
        tema(12, 1) = "Ofis 2007 (Gümüş)"
        tema(13, 1) = "Siyah"
        tema(14, 1) = "Mavi"
        tema(15, 1) = "Karamel"
        tema(16, 1) = "Kahve"
        tema(17, 1) = "Sisli"
        tema(18, 1) = "Okyanus"
        tema(19, 1) = "Hayali"
        tema(20, 1) = "Gökyüzü"
        tema(21, 1) = "Metropolis"
        tema(22, 1) = "Keskin"
        tema(23, 1) = "Yıldız"
        tema(24, 1) = "Dünya"

        tema(1, 2) = "London Liquid Sky"
        tema(2, 2) = "Office 2013"
        tema(3, 2) = "Office 2013 Dark Gray"
        tema(4, 2) = "Office 2013 Light Gray"
        tema(5, 2) = "Office 2010 Blue"
        tema(6, 2) = "Office 2010 Black"
        tema(7, 2) = "Office 2010 Silver"
        tema(8, 2) = "Office 2007 Black"
        tema(9, 2) = "Office 2007 Blue"
        tema(10, 2) = "Office 2007 Green"
        tema(11, 2) = "Office 2007 Pink"
        tema(12, 2) = "Office 2007 Silver"
        tema(13, 2) = "Black"
        tema(14, 2) = "Blue"
        tema(15, 2) = "Caramel"
        tema(16, 2) = "Coffee"
        tema(17, 2) = "Foggy"
        tema(18, 2) = "Glass Oceans"
        tema(19, 2) = "iMaginary"
        tema(20, 2) = "Liquid Sky"
        tema(21, 2) = "Metropolis"
        tema(22, 2) = "Sharp"
        tema(23, 2) = "Stardust"
        tema(24, 2) = "The Asphalt World"
        ' Clearing first stops a repeat call from doubling the entries. Each item starts with
        ' image 1, the unmarked image.
        l1.Items.Clear() 'listboximi yüklüyorum.
        l1.Items.Add(tema(1, 1), 1)
        l1.Items.Add(tema(2, 1), 1)
        l1.Items.Add(tema(3, 1), 1)
        l1.Items.Add(tema(4, 1), 1)
        l1.Items.Add(tema(5, 1), 1)
        l1.Items.Add(tema(6, 1), 1)
        l1.Items.Add(tema(7, 1), 1)
        l1.Items.Add(tema(8, 1), 1)
        l1.Items.Add(tema(9, 1), 1)
        l1.Items.Add(tema(10, 1), 1)
        l1.Items.Add(tema(11, 1), 1)
        l1.Items.Add(tema(12, 1), 1)
        l1.Items.Add(tema(13, 1), 1)
        l1.Items.Add(tema(14, 1), 1)
        l1.Items.Add(tema(15, 1), 1)
        l1.Items.Add(tema(16, 1), 1)
        l1.Items.Add(tema(17, 1), 1)
        l1.Items.Add(tema(18, 1), 1)
        l1.Items.Add(tema(19, 1), 1)
        l1.Items.Add(tema(20, 1), 1)
        l1.Items.Add(tema(21, 1), 1)
        l1.Items.Add(tema(22, 1), 1)
        l1.Items.Add(tema(23, 1), 1)
        l1.Items.Add(tema(24, 1), 1)
    End Sub

    Sub imagessifirla() 'bütün imageları sıfırlar
        ' The fixed bound 23 expects exactly 24 items. Adding a theme means raising this bound and
        ' the one in imagesbul.
        For i As Integer = 0 To 23
            l1.Items.Item(i).ImageIndex = 1
        Next
    End Sub

    Sub imagesbul() 'geçerli tema ismine göre işaretli bir tane image atar
        For i As Integer = 0 To 23
            ' This is an exact string match on column 2. If the current skin is not in the table,
            ' no item is marked. For example, the current skin "Coffee" is row 16, so item 15 gets
            ' image 0.
            If DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = tema(i + 1, 2) Then
                l1.Items.Item(i).ImageIndex = 0
            End If
        Next
    End Sub


    Private Sub l1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles l1.DoubleClick
        ' SelectedIndex counts from zero and the table starts at row 1, hence the + 1.
        DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = tema(l1.SelectedIndex + 1, 2)
        ' Resetting every item first leaves image 0 on the newly applied item only.
        imagessifirla()
        l1.Items.Item(l1.SelectedIndex).ImageIndex = 0
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' This repeats the double-click steps. A change to how a skin is applied must be made in
        ' all three handlers.
        DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = tema(l1.SelectedIndex + 1, 2)
        imagessifirla()
        l1.Items.Item(l1.SelectedIndex).ImageIndex = 0
    End Sub

    Private Sub l1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles l1.KeyDown
        ' Only Enter applies a skin; other keys do nothing here.
        If e.KeyCode = Keys.Enter Then
            DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = tema(l1.SelectedIndex + 1, 2)
            imagessifirla()
            l1.Items.Item(l1.SelectedIndex).ImageIndex = 0
        End If
    End Sub
End Class
