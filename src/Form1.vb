' Builds two in-memory tables, each with four string columns and three rows, places both in one
' DataSet and shows the first in a DataGrid. On load, Load_Columns prepares a table style mapped
' to the first table's name, and then Create_Data_Source fills both tables. The style is added to
' the grid before binding, so its column widths, headers and read-only flags apply to the first
' table.
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

	Private CD_1 As New DataGridTextBoxColumn()
	Private CD_2 As New DataGridTextBoxColumn()
	Private CD_3 As New DataGridTextBoxColumn()
	Private CD_4 As New DataGridTextBoxColumn()
	Private TS As New DataGridTableStyle(False)
	Private DS As New DataSet()

	Private DT_1 As New DataTable("Data Table One")
	Private DT_2 As New DataTable("Data Table Two")

	Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' Load_Columns reads DT_1.TableName, so the style's mapping is fixed to "Data Table One"
		' from this point on.
		Call Load_Columns()
		Call Create_Data_Source()

		DG.TableStyles.Clear()
		DG.TableStyles.Add(TS)

		DS.Tables.Clear()
		DS.Tables.Add(DT_1)
		DS.Tables.Add(DT_2)
		DG.DataSource = DS
		' Bound straight to the table, so that the grid opens on it through TS.
		DG.DataMember = DT_1.TableName

	End Sub

	Private Sub Load_Columns()

		' Each MappingName must equal a DataColumn name from Create_Data_Columns, or the grid has
		' no data to show in that column style.
		With CD_1
			.Width = 100
			.MappingName = "Col 1"
			.HeaderText = "Col 1"
			.ReadOnly = True
		End With

		With CD_2
			.Width = 100
			.MappingName = "Col 2"
			.HeaderText = "Col 2"
		End With

		With CD_3
			.Width = 100
			.MappingName = "Col 3"
			.HeaderText = "Col 3"
		End With

		With CD_4
			.Width = 100
			.MappingName = "Col 4"
			.HeaderText = "Col 4"
			.ReadOnly = True
		End With

		With TS
			.MappingName = DT_1.TableName
			.GridColumnStyles.Clear()
			.GridColumnStyles.AddRange(New DataGridColumnStyle() {CD_1, CD_2, CD_3, CD_4})
		End With

	End Sub

	''' <summary>
	''' Each call returns new DataColumn objects, because a column that already belongs to DT_1
	''' cannot also be added to DT_2.
	''' </summary>
	Private Function Create_Data_Columns() As DataColumn()

		Dim X(3) As DataColumn

		X(0) = New DataColumn("Col 1")
		X(1) = New DataColumn("Col 2")
		X(2) = New DataColumn("Col 3")
		X(3) = New DataColumn("Col 4")

		' Defaults only fill fields a new row leaves unset, such as a row added through the grid,
		' since Create_Data_Source sets all four fields itself.
		With X(0)
			.AutoIncrement = False
			.AllowDBNull = True
			.Caption = "Column 1"
			.ColumnName = "Col 1"
			.DefaultValue = "1"
			.DataType = System.Type.GetType("System.String")
			.Unique = False
		End With

		With X(1)
			.AutoIncrement = False
			.AllowDBNull = True
			.Caption = "Column 2"
			.ColumnName = "Col 2"
			.DefaultValue = "New English Value"
			.DataType = System.Type.GetType("System.String")
			.Unique = False
		End With

		With X(2)
			.AutoIncrement = False
			.AllowDBNull = True
			.Caption = "Column 3"
			.ColumnName = "Col 3"
			.DefaultValue = ""
			.DataType = System.Type.GetType("System.String")
			.Unique = False
		End With

		With X(3)
			.AutoIncrement = False
			.AllowDBNull = True
			.Caption = "Column 4"
			.ColumnName = "Col 4"
			' Now is evaluated once, here, so every defaulted row gets the same time rather than
			' its own creation time.
			.DefaultValue = Now
			.DataType = System.Type.GetType("System.String")
			.Unique = False
		End With

		Create_Data_Columns = X

	End Function

	Private Sub Create_Data_Source()

		Dim X As DataRow

		DT_1.Columns.AddRange(Create_Data_Columns)
		X = DT_1.NewRow
		' Indexes 0 to 3 follow the order of the array, so 0 is "Col 1" and 3 is "Col 4".
		X(0) = "Data 1a" : X(1) = "Data 1b" : X(2) = "Data 1c" : X(3) = "Data 1d"
		DT_1.Rows.Add(X)
		X = DT_1.NewRow
		X(0) = "Data 2a" : X(1) = "Data 2b" : X(2) = "Data 2c" : X(3) = "Data 2d"
		DT_1.Rows.Add(X)
		X = DT_1.NewRow
		X(0) = "Data 3a" : X(1) = "Data 3b" : X(2) = "Data 3c" : X(3) = "Data 3d"
		DT_1.Rows.Add(X)

		DT_2.Columns.AddRange(Create_Data_Columns)
		X = DT_2.NewRow
		X(0) = "Data 4a" : X(1) = "Data 4b" : X(2) = "Data 4c" : X(3) = "Data 4d"
		DT_2.Rows.Add(X)
		X = DT_2.NewRow
		X(0) = "Data 5a" : X(1) = "Data 5b" : X(2) = "Data 5c" : X(3) = "Data 5d"
		DT_2.Rows.Add(X)
		X = DT_2.NewRow
		X(0) = "Data 6a" : X(1) = "Data 6b" : X(2) = "Data 6c" : X(3) = "Data 6d"
		DT_2.Rows.Add(X)

	End Sub

End Class
