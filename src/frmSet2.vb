Partial Public Class frmSet2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls are built only by the InitializeComponent call below. Until it returns, every
    ''' WithEvents field in this class is Nothing, so any setup that reads or changes a control,
    ''' such as loading a value into trbBoot, has to come after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when the call comes through the public Dispose method and False when
        ' it comes from the finalizer. The owned components are released only in the first case,
        ' since during finalization they may already have been finalized themselves.
        If disposing Then
            ' components is Nothing unless a container has been assigned to it, so this check
            ' keeps Dispose from throwing NullReferenceException on a form that owns no such
            ' components.
            If Not components Is Nothing Then
                ' Disposing the container disposes each component that was added to it, so none of
                ' those components may be used once the form is disposed.
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False, and it comes after the container.
        ' The form's own window handle and child controls are therefore released in both paths,
        ' and released last.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Handles clauses elsewhere in this partial class can bind only to fields declared WithEvents,
    ''' as these are. Assigning another control to such a field moves those handlers to the new
    ''' instance.
    ''' </summary>
    Friend WithEvents cmbCPU As System.Windows.Forms.ComboBox
    Friend WithEvents tapMM As System.Windows.Forms.TabPage
    Friend WithEvents butCacheTj As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting a ProgressBar's Value outside its Minimum to Maximum range throws
    ''' ArgumentOutOfRangeException. Code that steps this bar, prbMM, prbYh or prbBoot has to stay
    ''' inside that range.
    ''' </summary>
    Friend WithEvents prbCache As System.Windows.Forms.ProgressBar
    Friend WithEvents butCacheSave As System.Windows.Forms.Button
    ''' <summary>
    ''' Numbered names such as GroupBox6, CheckBox13 and PictureBox7 carry no order, and the fields
    ''' are declared out of numeric sequence. Code should refer to each control by its own name
    ''' rather than assume a pattern from the numbers.
    ''' </summary>
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents prbMM As System.Windows.Forms.ProgressBar
    Friend WithEvents butMMtj As System.Windows.Forms.Button
    Friend WithEvents butMMsave As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Visual Basic ignores case in identifiers, so butYhSAVE, butBootTJ, butMMsave and their like
    ''' are each one name. A Handles clause may use any casing, but a new field differing from one
    ''' of these only in case would be a duplicate declaration.
    ''' </summary>
    Friend WithEvents butYhSAVE As System.Windows.Forms.Button
    Friend WithEvents butYhTj As System.Windows.Forms.Button
    Friend WithEvents prbYh As System.Windows.Forms.ProgressBar
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A TrackBar also throws ArgumentOutOfRangeException when Value is set outside Minimum to
    ''' Maximum. Any value loaded into this slider must be bounded to that range first.
    ''' </summary>
    Friend WithEvents trbBoot As System.Windows.Forms.TrackBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' LinkLabel4 and LinkLabel1 raise LinkClicked when their link area is clicked, so a handler
    ''' meant to follow the link has to bind to LinkClicked rather than to Click.
    ''' </summary>
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents butBootTJ As System.Windows.Forms.Button
    Friend WithEvents butBootSave As System.Windows.Forms.Button
    Friend WithEvents prbBoot As System.Windows.Forms.ProgressBar
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' tapMM, tapMem, tapY and tapBoot are TabPage fields. A TabPage shows only after it is added
    ''' to a TabControl's TabPages collection, such as tabMain's.
    ''' </summary>
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents btns2pCancel As System.Windows.Forms.Button
    Friend WithEvents btnS2pTJ As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents btnS2pSave As System.Windows.Forms.Button
    ''' <summary>
    ''' prbSet2 is a fifth ProgressBar that the note above prbCache does not list, yet the same
    ''' Minimum to Maximum rule applies whenever its Value is set.
    ''' </summary>
    Friend WithEvents prbSet2 As System.Windows.Forms.ProgressBar
    Friend WithEvents tapMem As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents tapY As System.Windows.Forms.TabPage
    Friend WithEvents tapBoot As System.Windows.Forms.TabPage
    ''' <summary>
    ''' ilsSet2 holds images addressed by index or key. Removing or reordering its images changes
    ''' what any control bound to a given image index displays.
    ''' </summary>
    Friend WithEvents ilsSet2 As System.Windows.Forms.ImageList

End Class
