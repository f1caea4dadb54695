' Holds the declarations for an options dialog form: designer-managed controls, Win32 combo box
' message constants with a SendMessage import, and arrays for per-option labels, check boxes and
' combo boxes. Dispose releases the designer component container and then the base form. The
' onChange event is declared here for outside code to subscribe to.
Imports System.Net.Sockets
Imports System.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call; during finalization
        ' (Disposing False) only the base class cleanup runs.
        If Disposing Then
            ' components can be Nothing, so it is checked before its Dispose is called.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both paths so the form's own window and child controls are
        ' released either way.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chkExportEngine As System.Windows.Forms.CheckBox
    Public WithEvents chkExportVar As System.Windows.Forms.CheckBox
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents cmbMaxPv As System.Windows.Forms.ComboBox
    Public WithEvents chkAnalysesCombi As System.Windows.Forms.CheckBox
    Public WithEvents chkAnalyseNewline As System.Windows.Forms.CheckBox
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents _Label4_5 As System.Windows.Forms.Label
    Public WithEvents lblColor5 As System.Windows.Forms.Label
    Public WithEvents lblColor4 As System.Windows.Forms.Label
    Public WithEvents lblColor3 As System.Windows.Forms.Label
    Public WithEvents lblColor2 As System.Windows.Forms.Label
    Public WithEvents lblColor1 As System.Windows.Forms.Label
    Public WithEvents lblColor0 As System.Windows.Forms.Label
    Public WithEvents _Label4_4 As System.Windows.Forms.Label
    Public WithEvents _Label4_3 As System.Windows.Forms.Label
    Public WithEvents _Label4_2 As System.Windows.Forms.Label
    Public WithEvents _Label4_1 As System.Windows.Forms.Label
    Public WithEvents _Label4_0 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents txtStartupScript As System.Windows.Forms.TextBox
    Friend WithEvents chkEngineVisible As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOpenExternal As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents frameExternal As System.Windows.Forms.GroupBox
    Friend WithEvents TabDebug As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkAutoReconnect As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chkInfTimeout As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

#Region "Variables/Constants/enums"

    ''' <summary>
    ''' These CB_ values are combo box window messages meant to be sent through SendMessage below;
    ''' each hex value is echoed in decimal.
    ''' </summary>
    Private Const CB_GETLBTEXTLEN As Short = &H149 '329 ' needed to obtain length of Listbox length
    Private Const CB_SHOWDROPDOWN As Short = &H14F '335 ' needed to show the Drop Down box
    ''' <summary>
    ''' Retrieves the current minimum drop-down list width in pixels, the counterpart of
    ''' CB_SETDROPPEDWIDTH.
    ''' </summary>
    Private Const CB_GETDROPPEDWIDTH As Short = &H15F '351
    ''' <summary>
    ''' Sets that minimum width from wParam. A width smaller than the combo box keeps the list as
    ''' wide as the box.
    ''' </summary>
    Private Const CB_SETDROPPEDWIDTH As Short = &H160 '352

    ''' <summary>
    ''' Declared with the onChangeEventHandler delegate, so any handler must match that delegate's
    ''' signature.
    ''' </summary>
    Public Event onChange As onChangeEventHandler

    ''' <summary>
    ''' lParam is ByRef, so the API receives the address of the Integer rather than its value.
    ''' </summary>
    Private Declare Ansi Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    ''' <summary>
    ''' The SYSTEM_INFO structure is passed ByRef so the call can fill it in place.
    ''' </summary>
    Private Declare Ansi Sub GetSystemInfo Lib "kernel32" (ByRef lpSystemInfo As SYSTEM_INFO)
#End Region
#Region "Fields"
    Private nOpt As Int32  'option counter

    Private lstOptions As clsList
    Private change3d As Boolean
    Private engineCode As String
    Public currentEngine As String

    ''' <summary>
    ''' Public, so code outside the form can reach the colour labels by index alongside the
    ''' individual lblColor0 to lblColor5 fields.
    ''' </summary>
    Public lblColor() As System.Windows.Forms.Label
    ''' <summary>
    ''' These arrays are declared without bounds, so their sizes are set at run time before any
    ''' element is used.
    ''' </summary>
    Private lblOpt() As Label
    Private chkOpt() As CheckBox

    Private cmbOpt() As ComboBox
    ''' <summary>
    ''' An untyped ArrayList stores items as Object, so readers must cast each element back.
    ''' </summary>
    Private cmbTutorTags As ArrayList
#End Region
End Class
