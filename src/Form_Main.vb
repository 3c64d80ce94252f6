Partial Public Class Form_Main

    ''' <summary>
    ''' Declaring each control WithEvents lets the form's methods attach to its events through
    ''' Handles clauses. Friend access lets any code in the same assembly reach these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblSel5 As System.Windows.Forms.Label
    Friend WithEvents lblSel6 As System.Windows.Forms.Label
    Friend WithEvents lblSel7 As System.Windows.Forms.Label
    Friend WithEvents lblSel8 As System.Windows.Forms.Label
    Friend WithEvents lblSel9 As System.Windows.Forms.Label
    Friend WithEvents lblSel10 As System.Windows.Forms.Label
    Friend WithEvents lblSel11 As System.Windows.Forms.Label
    Friend WithEvents lblSel12 As System.Windows.Forms.Label
    ''' <summary>
    ''' The bn fields are Labels. Together with the PictureBox fields bp1 to bp9, they form two sets
    ''' numbered 1 to 9. They are declared out of numeric order, so find them by name rather than by
    ''' position.
    ''' </summary>
    Friend WithEvents bn6 As System.Windows.Forms.Label
    Friend WithEvents lblSel3 As System.Windows.Forms.Label
    Friend WithEvents lblSel13 As System.Windows.Forms.Label
    Friend WithEvents bn5 As System.Windows.Forms.Label
    Friend WithEvents lblSel14 As System.Windows.Forms.Label
    Friend WithEvents bn4 As System.Windows.Forms.Label
    Friend WithEvents bn3 As System.Windows.Forms.Label
    Friend WithEvents bn2 As System.Windows.Forms.Label
    Friend WithEvents lblSel15 As System.Windows.Forms.Label
    Friend WithEvents lblSel16 As System.Windows.Forms.Label
    Friend WithEvents lblSel4 As System.Windows.Forms.Label
    Friend WithEvents lblSel17 As System.Windows.Forms.Label
    Friend WithEvents bn1 As System.Windows.Forms.Label
    Friend WithEvents lblSel18 As System.Windows.Forms.Label
    Friend WithEvents bp6 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSel19 As System.Windows.Forms.Label
    Friend WithEvents lblSel20 As System.Windows.Forms.Label
    Friend WithEvents bp5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSel21 As System.Windows.Forms.Label
    Friend WithEvents lblSel22 As System.Windows.Forms.Label
    Friend WithEvents lblSel23 As System.Windows.Forms.Label
    Friend WithEvents lblSelectionName As System.Windows.Forms.Label
    Friend WithEvents lblThemeGroup As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox1 is the only ComboBox declared in this class block.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bp4 As System.Windows.Forms.PictureBox
    Friend WithEvents bp3 As System.Windows.Forms.PictureBox
    Friend WithEvents bp2 As System.Windows.Forms.PictureBox
    Friend WithEvents bp1 As System.Windows.Forms.PictureBox
    Friend WithEvents bn9 As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolTip1 is a component rather than a control. It shows text for other controls instead of
    ''' drawing anything itself.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bn8 As System.Windows.Forms.Label
    Friend WithEvents bn7 As System.Windows.Forms.Label
    Friend WithEvents bp9 As System.Windows.Forms.PictureBox
    Friend WithEvents bp8 As System.Windows.Forms.PictureBox
    Friend WithEvents bp7 As System.Windows.Forms.PictureBox
    Friend WithEvents lblpageinfo As System.Windows.Forms.Label
    Friend WithEvents btnBlast As System.Windows.Forms.Button
    Friend WithEvents lbl_rtt As System.Windows.Forms.Label
    Friend WithEvents lbl_backtobrowse As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_selectedinfo As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents chk_preserve As System.Windows.Forms.CheckBox
    Friend WithEvents preview_picture As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' The bl buttons declared here are bl1 and bl5 through bl8. The bb buttons run from bb8 to
    ''' bb23.
    ''' </summary>
    Friend WithEvents bl8 As System.Windows.Forms.Button
    Friend WithEvents bl7 As System.Windows.Forms.Button
    Friend WithEvents bl6 As System.Windows.Forms.Button
    Friend WithEvents bl5 As System.Windows.Forms.Button
    Friend WithEvents bl1 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents bb23 As System.Windows.Forms.Button
    Friend WithEvents bb22 As System.Windows.Forms.Button
    Friend WithEvents bb21 As System.Windows.Forms.Button
    Friend WithEvents bb20 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents bb19 As System.Windows.Forms.Button
    Friend WithEvents bb18 As System.Windows.Forms.Button
    Friend WithEvents bb17 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents bb16 As System.Windows.Forms.Button
    Friend WithEvents bb15 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents bb14 As System.Windows.Forms.Button
    Friend WithEvents bb13 As System.Windows.Forms.Button
    Friend WithEvents bb12 As System.Windows.Forms.Button
    Friend WithEvents bb11 As System.Windows.Forms.Button
    Friend WithEvents bb10 As System.Windows.Forms.Button
    Friend WithEvents bb9 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents bb8 As System.Windows.Forms.Button

    ''' <summary>
    ''' holdnow is Public, so code outside the form can read and set it. Like every Boolean field,
    ''' it starts as False.
    ''' </summary>
    Public holdnow As Boolean
    ''' <summary>
    ''' A class-level Dim is Private. Point is a value type, so mouse_offset starts at (0, 0) and
    ''' assigning it copies the coordinates.
    ''' </summary>
    Dim mouse_offset As Point
    Dim dragging As Boolean
    Dim oDXT3Option As Boolean
    ''' <summary>
    ''' oCloudResolution starts at 0 until something assigns it.
    ''' </summary>
    Dim oCloudResolution As Integer
    ''' <summary>
    ''' ThemeSelectionName is Public and holds Nothing until it is assigned. Calling a member on it
    ''' before then, such as Length, throws a NullReferenceException.
    ''' </summary>
    Public ThemeSelectionName As String
    ''' <summary>
    ''' The single As Integer clause applies to both names, so CurrentPageNum and NumberofPages are
    ''' both Integer and both start at 0.
    ''' </summary>
    Dim CurrentPageNum, NumberofPages As Integer
    ''' <summary>
    ''' One entry for each of the nine browse slots, 1 to 9; slot 0 is not used.
    ''' </summary>
    Dim pageselection(9) As String ' current selections for each page
    ''' <summary>
    ''' pageitemcount is an Integer and starts at 0.
    ''' </summary>
    Dim pageitemcount As Integer
    Dim groupspec As Boolean
    ''' <summary>
    ''' groupspec and ssupdated are private Booleans that start as False.
    ''' </summary>
    Dim ssupdated As Boolean
    ''' <summary>
    ''' All three names are Bitmap references and start as Nothing. Bitmap is a reference type, so
    ''' assigning one field to another shares one image object instead of copying the pixels.
    ''' </summary>
    Dim tb1, tb2, tb2save As Bitmap

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because this field is Shared, every Form_Main instance sees one value. It holds Nothing
    ''' until it is set.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Form_Main

    ''' <summary>
    ''' This flag is also Shared, so it is a single value for the whole class rather than one per
    ''' form. It starts as False.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

#End Region

End Class
