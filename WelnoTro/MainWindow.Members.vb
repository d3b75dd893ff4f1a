#Region "Imports, Namespace and Class Definition"

Imports System.IO.Path
Imports System.Data.OleDb
Imports System.Xml.XPath
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.XML
Imports System.Timers

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

#End Region 'Imports, Namespace and Class Definition

#Region "Component Designer Generated Code"

    ''' <summary>
    ''' The global reference is set only after InitializeComponent, so whatever reads
    ''' MainWindowClass gets a form whose controls already exist.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'make the main window reference available everywhere
        InstanceReferences.MainWindowClass = Me

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when this runs from the finalizer. In that case the managed
        ' components must not be touched, because they may already have been finalized.
        If disposing Then
            ' components stays Nothing when the designer has created no components, so it is
            ' checked first.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form always gets to release its own resources, whatever the disposing flag.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.

#End Region 'Component Designer Generated Code

#Region "Members and Variables Declaration"

    ''' <summary>
    ''' These field initializers run as part of constructing the form, after MyBase.New() and before
    ''' InitializeComponent. They also run before MainWindowClass is pointed at this form, so none
    ''' of these objects can reach the window through that reference while being created.
    ''' </summary>
    Friend DBFunctions As New DB.Functions
    Friend SaveLoadSettingsFunctions As New SaveLoadSettings.Functions

    ''' <summary>
    ''' With no As clause this field is typed Object. Every call made through it is resolved at run
    ''' time rather than checked at compile time.
    ''' </summary>
    Friend IColorTable = New IColorTable
    Friend SaveLoadSettingsClass As New LoadSettings
    Friend ImportData As New ImportData
    Friend UpdateGUI As New UpdateGUI
    Friend BrowserFunctions As New BrowserFunctions

    Friend ItemsPanePercentageUsed As Long = 50
    ''' <summary>
    ''' -1 means nothing is selected yet. Check for it before using any of these values as a list
    ''' index, or the lookup will throw.
    ''' </summary>
    Friend CurrentChannelsListIndex As Integer = -1
    Friend CurrentStickyNewsCategoryListIndex As Integer = -1
    Friend CurrentItemListIndex As Integer = -1

    ''' <summary>
    ''' Created together with the main window rather than when it is first needed.
    ''' </summary>
    Friend objPreferencesWindow As New PreferencesWindow
    Friend Register As New Register

#End Region 'Members and Variables Declaration

End Class
