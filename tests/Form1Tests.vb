''' <summary>
''' Tests that Form1, once shown, binds its grid to a two-table DataSet, gives new rows fixed column
''' defaults and styles the grid's columns. SetUp shows a fresh form for each test and pulls out the
''' grid named "DG" and its DataSet, and TearDown closes the form.
''' </summary>
<TestFixture>
Public Class Form1Tests

	Private Shown As Date
	Private Form As Form1
	Private DG As DataGrid
	Private DS As DataSet

	<SetUp>
	Public Sub Show_Form()
		' Taken before Form1 is built, so a stamp taken while building the columns falls at or
		' after it.
		Shown = Now
		Form = New Form1()
		Form.Show()
		DG = DirectCast(Form.Controls("DG"), DataGrid)
		DS = DirectCast(DG.DataSource, DataSet)
	End Sub

	<TearDown>
	Public Sub Close_Form()
		Form.Close()
	End Sub

	<Test>
	Public Sub Start_Fills_Both_Tables_In_Column_Order()
		Dim Names() As String = {"Data Table One", "Data Table Two"}
		Assert.AreEqual(2, DS.Tables.Count)
		For T = 0 To 1
			Dim DT = DS.Tables(Names(T))
			Assert.AreEqual(3, DT.Rows.Count)
			For R = 0 To 2
				For C = 0 To 3
					Assert.AreEqual("Col " & (C + 1), DT.Columns(C).ColumnName)
					' Table and row give the number and column gives the letter: T=1, R=0, C=2
					' gives "Data 4c".
					Assert.AreEqual("Data " & (T * 3 + R + 1) & "abcd"(C), DT.Rows(R)(C))
				Next
			Next
		Next
	End Sub

	<Test>
	Public Sub New_Rows_Take_The_Defaults_Set_When_The_Columns_Were_Built()
		Dim DT = DS.Tables("Data Table One")
		Dim First = DT.NewRow()
		Dim Stamp = CStr(First("Col 4"))
		Assert.That(CDate(Stamp), NUnit.Framework.Is.InRange(Shown.AddSeconds(-1), Now))
		' Sleeping past a second means a stamp taken per new row would differ from the first.
		Threading.Thread.Sleep(1100)
		For Each X In {First, DT.NewRow()}
			Assert.AreEqual({"1", "New English Value", "", Stamp}, X.ItemArray)
		Next
	End Sub

	<Test>
	Public Sub Grid_Shows_Data_Table_One_Through_Its_Table_Style()
		Assert.AreEqual("Data 1a", DG(0, 0))
		Assert.AreEqual(100, DG.GetCellBounds(0, 3).Width)
		Dim Styles = DG.TableStyles("Data Table One").GridColumnStyles
		Assert.AreEqual({True, False, False, True}, {Styles(0).ReadOnly, Styles(1).ReadOnly, Styles(2).ReadOnly, Styles(3).ReadOnly})
	End Sub

End Class
