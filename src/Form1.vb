Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Every control is declared WithEvents so that a method with a Handles clause for it is
	''' attached automatically. Assigning a new instance to one of these fields detaches those
	''' handlers from the old object and attaches them to the new one. Setting a field to Nothing
	''' leaves its handlers unattached.
	''' </summary>
	Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	''' <summary>
	''' Button1 and TextBox17 are the only controls added to the form's Controls collection, so they
	''' are the only ones the form displays.
	''' </summary>
	Friend WithEvents Button1 As System.Windows.Forms.Button
	''' <summary>
	''' Each submenu item is created before its parent, because a parent MenuItem receives its
	''' children as an array when it is constructed. The form shows this menu once it is assigned to
	''' Menu.
	''' </summary>
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	''' <summary>
	''' The order of the child array is the display order. In 数据 this puts 导出 and 导入 after the
	''' editing commands, with 退出 last.
	''' </summary>
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	''' <summary>
	''' The file dialogs are components, not controls. They are not added to Controls and appear
	''' only when shown as dialogs.
	''' </summary>
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
	Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
	''' <summary>
	''' The adapter runs a command only when that command is assigned to its SelectCommand,
	''' InsertCommand, UpdateCommand or DeleteCommand. Declaring a command field here does not link
	''' it to any adapter.
	''' </summary>
	Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
	''' <summary>
	''' TextBox17 binds to the path "学员.姓名", meaning the 姓名 column of the current row of table 学员.
	''' With OnPropertyChanged, each keystroke is written to that row at once, so the row is already
	''' modified before any save.
	''' </summary>
	Friend WithEvents DataSet11 As DataSet1
	Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
	Friend WithEvents OleDbDataAdapter2 As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
	''' <summary>
	''' Assigning this to the form's ContextMenu makes 刷新 appear when the form surface is
	''' right-clicked.
	''' </summary>
	Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
	Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' OLE DB binds parameters by position, not by name. The order of each command's Parameters
    ''' must match the order of the ? markers in its text, or values land in the wrong columns.
    ''' </summary>
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' The insert sends only 姓名, so whatever 学号 a new row holds in the dataset is not written to
    ''' the table.
    ''' </summary>
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' The two parameters are added as 姓名 then 学号, matching the SET marker and then the WHERE
    ''' marker. Each parameter reads its value from the DataRow column named by its source column.
    ''' For example, editing a row's 姓名 to a new name issues the UPDATE with that name and the row's
    ''' 学号 as the key.
    ''' </summary>
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' The adapters open and close this connection themselves when it is closed before a Fill or
    ''' Update.
    ''' </summary>
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand

	''' <summary>
	''' Windows Forms needs a single-threaded apartment for COM-based parts such as the file
	''' dialogs. Application.Run shows the form and keeps handling messages until that form closes,
	''' then Main returns.
	''' </summary>
	<System.STAThread()> Shared Sub Main()
		Application.Run(New Form1)
	End Sub

	''' <summary>
	''' InitializeComponent builds objects in dependency order: the connection before the commands
	''' that take it, the commands before the adapter that holds them, and DataSet11 before
	''' TextBox17 binds to it. The Jet data source is a relative file name, so it is resolved
	''' against the process's working directory, not necessarily the program's folder.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub

	Private Sub InitializeComponent()
		OleDbConnection1 = New OleDbConnection With {.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=外语学校.mdb"}
		OleDbSelectCommand1 = New OleDbCommand("SELECT 学号, 姓名 FROM 学员", OleDbConnection1)
		OleDbInsertCommand1 = New OleDbCommand("INSERT INTO 学员 (姓名) VALUES (?)", OleDbConnection1)
		OleDbInsertCommand1.Parameters.Add("姓名", OleDbType.VarWChar, 50, "姓名")
		OleDbUpdateCommand1 = New OleDbCommand("UPDATE 学员 SET 姓名 = ? WHERE 学号 = ?", OleDbConnection1)
		OleDbUpdateCommand1.Parameters.Add("姓名", OleDbType.VarWChar, 50, "姓名")
		OleDbUpdateCommand1.Parameters.Add("学号", OleDbType.Integer, 0, "学号")
		OleDbDeleteCommand1 = New OleDbCommand("DELETE FROM 学员 WHERE 学号 = ?", OleDbConnection1)
		OleDbDeleteCommand1.Parameters.Add("学号", OleDbType.Integer, 0, "学号")
		OleDbDataAdapter1 = New OleDbDataAdapter With {.SelectCommand = OleDbSelectCommand1, .InsertCommand = OleDbInsertCommand1,
			.UpdateCommand = OleDbUpdateCommand1, .DeleteCommand = OleDbDeleteCommand1}
		DataSet11 = New DataSet1
		TextBox17 = New TextBox With {.Location = New Point(8, 8)}
		TextBox17.DataBindings.Add("Text", DataSet11, "学员.姓名", False, DataSourceUpdateMode.OnPropertyChanged)
		Button1 = New Button With {.Text = "保存", .Location = New Point(8, 40)}
		Controls.AddRange(New Control() {TextBox17, Button1})
		MenuItem7 = New MenuItem("载入")
		MenuItem8 = New MenuItem("保存")
		MenuItem9 = New MenuItem("添加")
		MenuItem10 = New MenuItem("删除")
		MenuItem11 = New MenuItem("取消修改")
		MenuItem12 = New MenuItem("退出")
		MenuItem22 = New MenuItem("导出...")
		MenuItem26 = New MenuItem("导入...")
		SaveFileDialog1 = New SaveFileDialog
		OpenFileDialog1 = New OpenFileDialog
		MenuItem1 = New MenuItem("数据", New MenuItem() {MenuItem7, MenuItem8, MenuItem9, MenuItem10, MenuItem11, MenuItem22, MenuItem26, MenuItem12})
		MenuItem13 = New MenuItem("第一条")
		MenuItem14 = New MenuItem("上一条")
		MenuItem15 = New MenuItem("下一条")
		MenuItem17 = New MenuItem("最后一条")
		MenuItem2 = New MenuItem("记录", New MenuItem() {MenuItem13, MenuItem14, MenuItem15, MenuItem17})
		MenuItem27 = New MenuItem("刷新")
		ContextMenu1 = New ContextMenu(New MenuItem() {MenuItem27})
		ContextMenu = ContextMenu1
		MenuItem16 = New MenuItem("使用说明")
		MenuItem18 = New MenuItem("关于")
		MenuItem19 = New MenuItem("学校主页")
		MenuItem3 = New MenuItem("帮助", New MenuItem() {MenuItem16, MenuItem18, MenuItem19})
		MainMenu1 = New MainMenu(New MenuItem() {MenuItem1, MenuItem2, MenuItem3})
		Menu = MainMenu1
		Text = "外语学校管理系统"
	End Sub
End Class
