' Defines the ticket editor window as a Windows Forms form. Its constructor builds the controls
' through InitializeComponent, and Dispose releases the component container. The fields hold the
' controls plus editing state such as an object count, the selected object index, nudge
' increments, margins and a drag flag. Controls are declared WithEvents so handler methods can
' attach to their events with Handles clauses. The VB alias lets code reach Microsoft.VisualBasic
' functions through a short prefix.
Imports VB = Microsoft.VisualBasic
Partial Public Class frmTicketEditor
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        ' The Form base must be constructed before InitializeComponent adds controls to it.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True; the container stays Nothing
        ' if no component was ever registered in it.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Dispose runs on every path, so the form's own handle and child controls are
        ' released either way.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Holds non-visual components that Dispose releases.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Shared, so there is one slot for all instances, reachable as frmTicketEditor.Form without a
    ''' reference to a particular window.
    ''' </summary>
    Public Shared Form As frmTicketEditor
    Private theObjectCount As Int32 ' keep track of added objects

    Private theSelectedObjectIndex As Int32 'which object is currently selected?
    ''' <summary>
    ''' Also Shared, so every instance reads and writes the same template ID.
    ''' </summary>
    Public Shared theSelectedTemplateID As Int32
    'TOT variables
    Dim NudgeIncrementX As Double
    Dim NudgeIncrementY As Double
    ''' <summary>
    ''' Declared as Int32, so any fractional scale stored here is truncated.
    ''' </summary>
    Dim twipsPerInchX As Int32
    Dim twipsPerInchY As Int32

#End Region

    ''' <summary>
    ''' Margins start at zero as Decimal values, so margin arithmetic avoids binary floating-point
    ''' rounding.
    ''' </summary>
    Dim TMARG As Decimal = 0D
    Dim LMARG As Decimal = 0D
    Dim doView As Int32
    Dim delX As Single
    Dim delY As Single

    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtMargLEFT As System.Windows.Forms.TextBox
    Friend WithEvents txtMargTOP As System.Windows.Forms.TextBox
    Friend WithEvents grpIMAGE As System.Windows.Forms.GroupBox
    Friend WithEvents btnChangeIMG As System.Windows.Forms.Button
    Friend WithEvents txtIMGHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtIMGWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label

    Private enableDragMode As Boolean 'allow items to be dragged around on screen
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Starts True, unlike the other flags, which default to False.
    ''' </summary>
    Private formLoad As Boolean = True

    'end TOT variables
    Friend WithEvents ExitButn As System.Windows.Forms.Button
    ''' <summary>
    ''' Declared without a size, so the array is Nothing until ReDim gives it one, and indexing it
    ''' before then throws.
    ''' </summary>
    Private aTextObject() As TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TicketList As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DelTemplateButn As System.Windows.Forms.Button
    Friend WithEvents ChgFontButn As System.Windows.Forms.Button
    Friend WithEvents AddObjectButn As System.Windows.Forms.Button
    Friend WithEvents UnselectAllButn As System.Windows.Forms.Button
    Friend WithEvents DelAllButn As System.Windows.Forms.Button
    Friend WithEvents DelObjButn As System.Windows.Forms.Button
    Friend WithEvents ViewButn As System.Windows.Forms.Button
    Friend WithEvents PrintButn As System.Windows.Forms.Button
    Friend WithEvents SaveChangesBtun As System.Windows.Forms.Button
    Friend WithEvents SaveAsNewButn As System.Windows.Forms.Button
    Friend WithEvents DescLbl As System.Windows.Forms.Label
    Friend WithEvents CurSelectedText As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CurSelFont As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' The N buttons and the smalln buttons form two sets of four, one for each direction.
    ''' </summary>
    Friend WithEvents NButnL As System.Windows.Forms.Button
    Friend WithEvents NButnR As System.Windows.Forms.Button
    Friend WithEvents NButnU As System.Windows.Forms.Button
    Friend WithEvents NButnD As System.Windows.Forms.Button
    Friend WithEvents smallnButnl As System.Windows.Forms.Button
    Friend WithEvents smallnButnr As System.Windows.Forms.Button
    Friend WithEvents smallnButnu As System.Windows.Forms.Button
    Friend WithEvents smallnButnd As System.Windows.Forms.Button
End Class
