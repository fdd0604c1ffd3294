''' <summary>
''' A list entry that shows a picture in MyListPictureBox1 and a selection frame in MyListSelecter1
''' over one key string. A click on the picture, the selector or the item itself raises MyClick with
''' ListKeyname. The item handles its own event and passes the key to the parent panel's
''' MyListItemClick, so the constructor's parent must be set before any click arrives. ListPicture
''' stores and returns clones, so the caller keeps its own bitmap, and the item disposes its old
''' image when a new one is set. Selected reads and writes the selector's state, which repaints at
''' once.
''' </summary>
Friend Class MyListItem

    Public Event MyClick(ByVal keyname As String)
    Dim ParentControl As MyFlowLayoutPanel
    Public Sub New(ByRef prmParent As MyFlowLayoutPanel)
        InitializeComponent()
        ParentControl = prmParent
    End Sub
    Private Sub MyListPictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyListPictureBox1.Click
        RaiseEvent MyClick(Me.ListKeyname)
    End Sub

    Private Sub MyListSelecter1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyListSelecter1.Click
        RaiseEvent MyClick(Me.ListKeyname)
    End Sub
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent MyClick(Me.ListKeyname)
    End Sub

    Private Sub MyListItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        RaiseEvent MyClick(Me.ListKeyname)
    End Sub


    Private listkeyname_ As String
    Public Property ListKeyname ( ) As String
        Get
            Return Me.listkeyname_
        End Get
        Set( ByVal Value As String )
            Me.listkeyname_ = Value
        End Set
    End Property
    Public Property ListPicture ( ) As Bitmap
        Get
            Return CType(Me.MyListPictureBox1.Image.Clone,Bitmap)
        End Get
        Set( ByVal Value As Bitmap )
            If Not Me.MyListPictureBox1.Image Is Nothing Then
                Me.MyListPictureBox1.Image.Dispose
            End If
            ' A clone is kept, so disposing the caller's bitmap later leaves this item's picture
            ' intact.
            MyListPictureBox1.Image = CType(Value.Clone,Image)
        End Set
    End Property
    Public Property Selected ( ) As Boolean
        Get
            Return Me.MyListSelecter1.Selected
        End Get
        Set( ByVal Value As Boolean )
            Me.MyListSelecter1.Selected = Value
        End Set
    End Property
    Private Sub MyListItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Because this handles its own event, every MyClick raised above reaches the parent, and
    ''' outside subscribers still get the event too.
    ''' </summary>
    Private Sub MyListItem_MyClick(ByVal keyname As String) Handles Me.MyClick
        ParentControl.MyListItemClick(keyname)
    End Sub
End Class
