' Declares a Windows Forms dialog that, by its own comment, walks the user through seating chart
' setup in steps. Here the class holds per-form state fields, a constructor, a disposal override
' and the designer's control fields. The constructor builds the controls through
' InitializeComponent. Every control is a WithEvents field, so handlers declared with Handles
' clauses on the class bind to whichever control instance the field holds.
Partial Public Class frmMakeSC
    Inherits System.Windows.Forms.Form
    'This is a stepped process, aimed at preventing complicated seating chart setup

    Public Shared form As frmMakeSC

    Dim whichSeat As Integer
    Dim TypeOfSale As Integer
    Dim ShiftIsDown As Integer
    Dim seatsLoaded As Integer
    Dim OldSeatPlanListIndex As Integer
    ''' <summary>
    ''' ignoreThis is the only state field given an initial value, True. The Integer fields start at
    ''' 0, WorkWasSaved at False, and lBitmap and lGraphics at Nothing until assigned.
    ''' </summary>
    Dim ignoreThis As Boolean = True
    Dim thisQuad As Integer
    Dim MaxSeating As Integer
    Dim lBitmap As Bitmap
    Dim lGraphics As Graphics

    ''' <summary>
    ''' lblAction is declared outside the designer region but is still WithEvents, so Handles
    ''' clauses can target it just like the designer's controls.
    ''' </summary>
    Friend WithEvents lblAction As Label
    Dim WorkWasSaved As Boolean
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' MyBase.New must run first so the Form exists. InitializeComponent then creates the controls,
    ''' so they are in place before any other code on the form uses them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called explicitly, not from the finalizer. Only
        ' then is the components container released. The Nothing check covers a form whose
        ' container was never created.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the Form's own resources are freed even when
        ' disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to any of these WithEvents fields detaches Handles-bound handlers
    ''' from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TotCap As System.Windows.Forms.ComboBox
    Friend WithEvents Step3Img As System.Windows.Forms.PictureBox
    Friend WithEvents Step4Img As System.Windows.Forms.PictureBox
    Friend WithEvents Step5Img As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RefreshViewButn As System.Windows.Forms.Button
    Friend WithEvents QuadButn4 As System.Windows.Forms.Button
    Friend WithEvents QuadButn3 As System.Windows.Forms.Button
    Friend WithEvents QuadButn2 As System.Windows.Forms.Button
    Friend WithEvents QuadButn1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents QLbl As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mainPicture As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents SectionLbl As System.Windows.Forms.Label
    Friend WithEvents SelectedSeatLbl As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ImgMagnify As System.Windows.Forms.PictureBox
    Friend WithEvents RowIcon As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents CancelSelectionButn As System.Windows.Forms.Button
    Friend WithEvents AssignBySelectionButn As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SelectedImage As System.Windows.Forms.PictureBox
    Friend WithEvents AOImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ADAImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ASeatImg As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ExitButn As System.Windows.Forms.Button
#End Region

End Class
