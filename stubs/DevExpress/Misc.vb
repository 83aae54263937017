' Stand-in for the smaller DevExpress parts the program touches: skins and look-and-feel (the chosen name
' is kept, nothing is drawn), image collections, the tree list, printing options and export option types.
Imports DevExpress.Utils

Namespace DevExpress.LookAndFeel
    Public Class UserLookAndFeel
        Public Shared ReadOnly Property [Default] As New UserLookAndFeel
        Public Property SkinName As String = "DevExpress Style"
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property Style As Object
        Public Sub SetSkinStyle(name As String)
            SkinName = name
        End Sub
    End Class
End Namespace

Namespace DevExpress.Skins
    Public Class SkinManager
        ''' <summary>
        ''' Empty here; in DevExpress this turns on skinned title bars and borders for forms.
        ''' </summary>
        Public Shared Sub EnableFormSkins()
        End Sub
    End Class
End Namespace

Namespace DevExpress.UserSkins
    Public Class BonusSkins
        ''' <summary>
        ''' Empty here; in DevExpress this registers the bonus skins so their names can be applied.
        ''' </summary>
        Public Shared Sub Register()
        End Sub
    End Class
End Namespace

Namespace DevExpress.Images
    ' Named images of the suite: none are shipped, so every name gives a blank picture.
    Public Class ImageResourceCache
        Public Shared ReadOnly Property [Default] As New ImageResourceCache
        Public Function GetImage(name As String) As Image
            Return New Bitmap(16, 16)
        End Function
    End Class
End Namespace

Namespace DevExpress.Utils
    Public Class ImageCollection
        Inherits Component
        Public ReadOnly Property Images As New ImageList
        Public Property ImageStream As Object
        Public Property ImageSize As Size
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Sub InsertGalleryImage(name As String, resource As String, image As Image, index As Integer)
            Images.Insert(Math.Min(index, Images.Count), image)
        End Sub
        Public Sub InsertImage(image As Image, name As String, type As Type, index As Integer)
            Images.Insert(Math.Min(index, Images.Count), image)
        End Sub
    End Class

    Public Class OptionsLayoutBase
        Public Shared ReadOnly Property FullLayout As New OptionsLayoutBase
    End Class

    ' The images of a collection, each with its key name.
    Public Class ImageList
        Inherits List(Of Image)
        Public ReadOnly Property Keys As New Dictionary(Of Integer, String)
        Public Sub SetKeyName(index As Integer, name As String)
            Keys(index) = name
        End Sub
    End Class

    Public Class ImageCollectionStreamer
    End Class

    Public Class KeyShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraTreeList
    Public Class TreeList
        Inherits TreeView
        Public Property OptionsView As Object = New Bag
        Public Property OptionsBehavior As Object = New Bag
        Public Property Appearance As Object = New Bag
    End Class
End Namespace

Namespace DevExpress.XtraPrinting
    Public Class HtmlExportOptions
        Public Property ExportMode As Object
        Public Property Title As String
        Public Property CharacterSet As String
    End Class
End Namespace
