Imports System.ComponentModel
Imports cSharpBoard


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctlOptions
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdOpenExternal As System.Windows.Forms.Button
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents panelEndgame As System.Windows.Forms.Panel
    Friend WithEvents chkDeleteDTW As System.Windows.Forms.CheckBox
    Friend WithEvents cmdGenerate As System.Windows.Forms.Button
    Friend WithEvents panelDebug As System.Windows.Forms.Panel
    Friend WithEvents chkAutoReconnect As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chkInfTimeout As System.Windows.Forms.CheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkEngineVisible As System.Windows.Forms.CheckBox
    Friend WithEvents txtStartupScript As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents panelExternal As System.Windows.Forms.Panel
    Friend WithEvents cmbBackground As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkAutoNewgame As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbAnimationSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label

#Region "Class-level declarations"


    ''' <summary>
    ''' Raised to the host when a setting changes.
    ''' </summary>
    Public Event onChange As onChangeEventHandler
    ''' <summary>
    ''' Raised to the host when the panel closes.
    ''' </summary>
    Public Event onHide As onHideEventHandler

    ''' <summary>
    ''' Win32 SendMessage, used here for the combo box messages below. lParam is passed ByRef, so
    ''' the callee gets a pointer to an Integer rather than the value.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    ''' <summary>
    ''' Fills a SYSTEM_INFO structure by reference. The structure's fields must match the native
    ''' layout in order and size, or the values come back in the wrong fields.
    ''' </summary>
    Private Declare Sub GetSystemInfo Lib "kernel32" (ByRef lpSystemInfo As SYSTEM_INFO)
    ''' <summary>
    ''' Win32 combo box message numbers in decimal (0x149). This one returns the length of an item's
    ''' text for the index passed in wParam.
    ''' </summary>
    Const CB_GETLBTEXTLEN As Short = 329
    ''' <summary>
    ''' 0x14F; wParam True opens the drop-down list and False closes it.
    ''' </summary>
    Const CB_SHOWDROPDOWN As Short = 335
    ''' <summary>
    ''' 0x15F; returns the current minimum width of the drop-down list in pixels.
    ''' </summary>
    Const CB_GETDROPPEDWIDTH As Short = 351
    ''' <summary>
    ''' 0x160; sets that minimum width, so long entries are not cut off when the list opens.
    ''' </summary>
    Const CB_SETDROPPEDWIDTH As Short = 352

    Dim nOpt As Integer
    ''' <summary>
    ''' The options list.
    ''' </summary>
    Dim lstOptions As clsList
    ''' <summary>
    ''' This flag is set if 3D look has changed.
    ''' </summary>
    Dim change3d As Boolean
    ''' <summary>
    ''' External engine code.
    ''' </summary>
    Dim engineCode As String
    ''' <summary>
    ''' Current engine used.
    ''' </summary>
    Public currentEngine As String
    ''' <summary>
    ''' Colors.
    ''' </summary>
    Public lblColor() As Label
    ''' <summary>
    ''' The engine options controls.
    ''' </summary>
    Dim lblOpt() As Label 'engine dependand
    ''' <summary>
    ''' Engine-dependent, like lblOpt.
    ''' </summary>
    Dim chkOpt() As CheckBox
    ''' <summary>
    ''' Engine-dependent, like lblOpt.
    ''' </summary>
    Dim cmbOpt() As ComboBox
    Dim loaded As Boolean
    ''' <summary>
    ''' An untyped ArrayList, so each item must be cast when it is read back.
    ''' </summary>
    Dim cmbTutorTags As ArrayList
    Dim currentPanel As Panel

#End Region


End Class
