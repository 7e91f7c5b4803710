Imports System.Windows.Forms
Imports MicroFour.StrataFrame.Business
Imports Npgsql
Imports WindowsApplication3
Imports Xunit

Public Class Form1Tests

    ''' <summary>
    ''' Puts the given number of rows into orderitems, opens Form1 the way the start does and
    ''' clicks "Fill Data".
    ''' </summary>
    Private Shared Function FilledForm(ByVal rows As Integer) As Form1
        ' Sets the same connection string the start sets, and the connection below reads it.
        Program.UseDataSource()
        Using connection As New NpgsqlConnection(BusinessLayer.ConnectionString)
            connection.Open()
            ' Empties the table first, so the form later finds exactly the given number of rows.
            Call New NpgsqlCommand("delete from orderitems", connection).ExecuteNonQuery()
            For quantity As Integer = 1 To rows
                ' The insert names no columns, so values go in table column order: quantity,
                ' version, created. Quantities run from 1 to rows, and with zero rows nothing is
                ' inserted.
                Using insert As New NpgsqlCommand("insert into orderitems values (@quantity, @version, @created)", connection)
                    insert.Parameters.AddWithValue("quantity", quantity)
                    insert.Parameters.AddWithValue("version", 1)
                    insert.Parameters.AddWithValue("created", DateTime.Now)
                    insert.ExecuteNonQuery()
                End Using
            Next
        End Using
        Dim form As New Form1
        form.Show()
        ' The test-methods button must be disabled before any fill.
        Assert.False(form.Button7.Enabled)
        form.Button6.PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub FillDataShowsTheRowCountAndEnablesTestMethods()
        Using form As Form1 = FilledForm(3)
            Assert.Equal("3 Records filled", form.Label1.Text)
            Assert.True(form.Button7.Enabled)
            ' Checks that a second fill replaces the rows rather than adding to them: the label
            ' stays at 3, not 6.
            form.Button6.PerformClick()
            Assert.Equal("3 Records filled", form.Label1.Text)
        End Using
    End Sub

    <Theory>
    <InlineData(3)>
    <InlineData(0)>
    Public Sub TestMethodsListsTheEightTimings(ByVal rows As Integer)
        Using form As Form1 = FilledForm(rows)
            Assert.Equal(rows & " Records filled", form.Label1.Text)
            form.Button7.PerformClick()
            ' Eight timings are listed even when the table is empty.
            Assert.Equal(8, form.ListView1.Items.Count)
            For Each item As ListViewItem In form.ListView1.Items
                Assert.StartsWith("Uses ", item.Text)
                ' Throws, and so fails the test, unless the second column holds a number.
                Double.Parse(item.SubItems(1).Text)
            Next
        End Using
    End Sub

End Class
