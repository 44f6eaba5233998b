' Declares part of a Windows Forms window: a shared slot for one instance, four private state
' fields, the component container, a constructor, a Dispose override and the WithEvents control
' fields. The constructor must run InitializeComponent before any control field is read, because
' each one stays Nothing until then. Dispose releases the component container first and then hands
' off to the base form. With Option Strict Off, this file allows late binding and implicit
' narrowing conversions.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports System.Drawing.Icon
Partial Public Class frmShows
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so there is one slot for the whole class that every instance reads and writes.
    ''' Nothing in this file assigns it, so it is Nothing until some caller sets it.
    ''' </summary>
    Public Shared form As frmShows

    Private thisShowsName As String
    Private thisShowsPlan As String
    ''' <summary>
    ''' An Integer field starts at 0 and the two String fields start as Nothing, not as empty
    ''' strings.
    ''' </summary>
    Private ignoreThis As Integer
    ''' <summary>
    ''' Each new instance starts with this flag False, whatever value an earlier instance left
    ''' behind.
    ''' </summary>
    Private comingBack As Boolean = False

    ''' <summary>
    ''' This container holds non-visual components. It can be Nothing when none were created, which
    ''' is why Dispose checks it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so managed components are released
        ' on that path and not when the finalizer runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths and releases the form's window and child controls.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' With WithEvents, Handles clauses bind to whatever object this field holds, so assigning a
    ''' new control moves those handlers to it.
    ''' </summary>
    Friend WithEvents ExitButn As System.Windows.Forms.Button
    Friend WithEvents frmHeadLbl As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    Friend WithEvents AddFrame As System.Windows.Forms.Panel
    Friend WithEvents NewShowFrame As System.Windows.Forms.Panel
    Friend WithEvents SeatPlanList As System.Windows.Forms.ComboBox
    Friend WithEvents ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents AddShowButn As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TicketNameText As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TicketTemplate As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtIntDispL2 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtIntDispL1 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtShowGroup3 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtShowGroup2 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtShowGroup1 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents ViewPro1 As AxVIEWPR32Lib.AxViewPro
End Class
