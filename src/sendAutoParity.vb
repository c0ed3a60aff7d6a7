' Declares the state of the sendAutoParity form: controls for serial-port settings, three numbered
' groups of send boxes with hex, timer and checksum controls, a rich-text display with context
' menus, and fields for threads, sockets and text in several encodings. Each field is an instance
' member, so all handlers of this form share the same values. The WithEvents fields let handlers
' bind through Handles clauses. The class is Partial, so its other parts compile into this same
' type.
Imports System.IO.Ports
Imports System.Management
Imports System.Security.Cryptography
Imports System.Net.Sockets
Imports System.Threading


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class sendAutoParity
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dim at class level makes these fields Private. As Strings they start as Nothing, so any code
    ''' that reads them must handle Nothing until a value has been assigned.
    ''' </summary>
    Dim strFileName As String
    Dim strFileName1 As String
    Dim strFileName3 As String


    'Rx/Tx counter flag

    Dim strSendStringTemp As String

    Dim strAddAllBytes As String

    Dim myHexText As String


    ''' <summary>
    ''' A Thread object can be started only once, so running the same work again needs a new Thread
    ''' stored here. The field keeps the reference so the form can still reach the thread after it
    ''' starts.
    ''' </summary>
    Private th As Thread
    ''' <summary>
    ''' These Socket fields outlive any single handler call. A Socket that has been closed cannot be
    ''' reopened, so reconnecting means assigning a new instance.
    ''' </summary>
    Private ssocket As Socket
    Private thsocket As Thread


    ''' <summary>
    ''' The IP and port are kept as text, so the port must be converted to a number before an
    ''' endpoint can be built from it.
    ''' </summary>
    Private udpClientIp As String
    Private udpClientPort As String

    Private udpIpportFilter As String


    Private ssocketTcp As Socket
    Private sSocketNew As Socket

    ''' <summary>
    ''' This is Nothing until an array is assigned, so its Length cannot be read before then.
    ''' </summary>
    Private udpSendBytes As Byte()

    ''' <summary>
    ''' There is one String per text encoding or number base. They are independent fields, so
    ''' setting one never updates the others.
    ''' </summary>
    Dim strASCII As String
    Dim strUnicode As String
    Dim strGB2312 As String
    Dim strUTF8 As String
    Dim strUTF7 As String
    Dim strUTF32 As String
    Dim strHexhex As String
    Dim strDec As String
    Dim strOct As String
    Dim strBin As String


    Dim strDplay1 As String
    Dim strDplay2 As String

    Dim strFindTextTemp1 As String
    Dim strFindTextTemp2 As String

    ''' <summary>
    ''' This field is Public, unlike the Dim fields above, so code outside this form can read or set
    ''' it through a form reference.
    ''' </summary>
    Public strOptionRightClick As String

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning another control to one of these fields moves any Handles-bound
    ''' handlers from the old control to the new one. Setting the field to Nothing detaches them.
    ''' </summary>
    Friend WithEvents cbxComName As System.Windows.Forms.ComboBox
    Friend WithEvents cbxBoudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbxDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents cbxParityBits As System.Windows.Forms.ComboBox
    Friend WithEvents cbxStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnOpenSerialPort As System.Windows.Forms.Button
    Friend WithEvents lblComStatus As System.Windows.Forms.Label
    Friend WithEvents txtSendData1 As System.Windows.Forms.TextBox
    Friend WithEvents btnSendData1 As System.Windows.Forms.Button
    Friend WithEvents btnSendData2 As System.Windows.Forms.Button
    Friend WithEvents btnSendData3 As System.Windows.Forms.Button
    Friend WithEvents txtSendData2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSendData3 As System.Windows.Forms.TextBox
    Friend WithEvents btnClear1 As System.Windows.Forms.Button
    Friend WithEvents chxHexSend1 As System.Windows.Forms.CheckBox
    Friend WithEvents chxTimerSend1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtTimerSend1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTimerSend2 As System.Windows.Forms.TextBox
    Friend WithEvents chxTimerSend2 As System.Windows.Forms.CheckBox
    Friend WithEvents chxHexSend2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnClear2 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTimerSend3 As System.Windows.Forms.TextBox
    Friend WithEvents chxTimerSend3 As System.Windows.Forms.CheckBox
    Friend WithEvents chxHexSend3 As System.Windows.Forms.CheckBox
    Friend WithEvents btnClear3 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    Friend WithEvents btnParitySum3 As System.Windows.Forms.Button
    Friend WithEvents btnParitySum2 As System.Windows.Forms.Button
    Friend WithEvents btnParitySum1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Radio buttons that share one parent container are mutually exclusive, so when these two sit
    ''' together, checking one clears the other.
    ''' </summary>
    Friend WithEvents rabtnParitySumHLByte As System.Windows.Forms.RadioButton
    Friend WithEvents rabtnParityLowByte As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Using a RichTextBox rather than a TextBox lets the display hold formatting per range of
    ''' text, not just one font for the whole box.
    ''' </summary>
    Friend WithEvents txtDisplay As System.Windows.Forms.RichTextBox
    Friend WithEvents chxSendDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents chxCloseTime As System.Windows.Forms.CheckBox
    Friend WithEvents chxCloseDate As System.Windows.Forms.CheckBox
    Friend WithEvents chxOnlyDataDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents FontDialog2 As System.Windows.Forms.FontDialog
    ''' <summary>
    ''' The menu items whose names end in 1 are distinct objects from the items with the same names
    ''' without the 1, so each one needs its own handler binding.
    ''' </summary>
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 字体设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 清空ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全选ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 复制ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 粘贴ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 剪切ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全选ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 复制ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 粘贴ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 剪切ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chxReciveSendAdd As System.Windows.Forms.CheckBox
    Friend WithEvents 检测更新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Groups 2 and 3 declare the same set of controls. No array ties them together, so code for
    ''' group 2 must use the fields ending in 2, and code for group 3 those ending in 3.
    ''' </summary>
    Friend WithEvents rdbWord2XiaoDuan As System.Windows.Forms.RadioButton
    Friend WithEvents rdbWord2DaDuan As System.Windows.Forms.RadioButton
    Friend WithEvents txtWord2StartByte As System.Windows.Forms.TextBox
    Friend WithEvents txtWord2Step As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtFrameHeader2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chxFrameHeader2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbWord3XiaoDuan As System.Windows.Forms.RadioButton
    Friend WithEvents rdbWord3DaDuan As System.Windows.Forms.RadioButton
    Friend WithEvents txtWord3StartByte As System.Windows.Forms.TextBox
    Friend WithEvents txtWord3Step As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtFrameHeader3 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chxFrameHeader3 As System.Windows.Forms.CheckBox
    Friend WithEvents chxWord3 As System.Windows.Forms.CheckBox
    Friend WithEvents chxWord2 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A control added in the designer needs a matching declaration in this list to be reachable by
    ''' name from the form's code.
    ''' </summary>
    Friend WithEvents chxAutoCLearDebug As System.Windows.Forms.CheckBox

End Class
