''' <summary>
''' Loads order-item records into a shared business object, then times eight loops that each create
''' one new row per source record, reporting the seconds in a list. Four loops add rows through a
''' second itemsbo, and four add rows to a plain DataTable built from the source table's schema,
''' copying zero to three field values per row. Button6 has to run first, because it fills SourceBO
''' and enables Button7, whose handler runs every timing in turn. All timing functions write the
''' same starttime, stoptime and elapsed_time fields, which works only because they run one after
''' another.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Source data for all eight timings: FillData fills it, and the timings read it through
    ''' GetEnumerable and CurrentDataTable.
    ''' </summary>
    Dim SourceBO As New itemsbo
    ''' <summary>
    ''' Shared by every timing function and overwritten on each call, so a value here is only
    ''' meaningful until the next timing starts.
    ''' </summary>
    Dim starttime As DateTime
    Dim stoptime As DateTime
    Dim elapsed_time As TimeSpan

    ''' <summary>
    ''' Shows the loaded Count, so 50000 loaded records reads "50000 Records filled".
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        FillData()
        Label1.Text = Me.SourceBO.Count.ToString() & " Records filled"
        Me.Button7.Enabled = True
    End Sub

    Private Sub FillData()
        ' TOP caps the load at 50000 rows, which bounds how long each timing loop runs.
        Me.SourceBO.FillDataTable("select top 50000 * from orderitems")
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        ' Repainting stays suspended while all eight timings run, so the rows show up together at
        ' EndUpdate.
        Me.ListView1.BeginUpdate()

        ' Each line runs one timing and adds its TotalSeconds as a subitem, so a 1.5 second
        ' TimeSpan is shown as 1.5.
        Me.ListView1.Items.Add("Uses BO to create a 'New Row' No Values Set").SubItems.Add(Me.TestBusinessObjectImport0.TotalSeconds)
        Me.ListView1.Items.Add("Uses BO to create a 'New Row' and Set 1 Fld's Values").SubItems.Add(Me.TestBusinessObjectImport1.TotalSeconds)
        Me.ListView1.Items.Add("Uses BO to create a 'New Row' and Set 2 Fld's Values").SubItems.Add(Me.TestBusinessObjectImport2.TotalSeconds)
        Me.ListView1.Items.Add("Uses BO to create a 'New Row' and Set 3 Fld's Values").SubItems.Add(Me.TestBusinessObjectImport3.TotalSeconds)

        Me.ListView1.Items.Add("Uses plain DataTable to create a 'New Row' No Values Set").SubItems.Add(Me.TestBusinessObjectImportDT0.TotalSeconds)
        Me.ListView1.Items.Add("Uses plain DataTable to create a 'New Row' Set 1 Fld's Values").SubItems.Add(Me.TestBusinessObjectImportDT1.TotalSeconds)
        Me.ListView1.Items.Add("Uses plain DataTable to create a 'New Row' Set 2 Fld's Values").SubItems.Add(Me.TestBusinessObjectImportDT2.TotalSeconds)
        Me.ListView1.Items.Add("Uses plain DataTable to create a 'New Row' Set 3 Fld's Values").SubItems.Add(Me.TestBusinessObjectImportDT3.TotalSeconds)

        Me.ListView1.EndUpdate()

    End Sub

    Private Function TestBusinessObjectImport0() As TimeSpan
        ' A new object per call keeps rows added here out of the next timing.
        Dim CloneBO As New itemsbo

        starttime = DateTime.Now

        ' Calls NewRow once per item SourceBO yields and never reads tbo, so this measures row
        ' creation alone.
        For Each tbo As itemsbo In Me.SourceBO.GetEnumerable()
            CloneBO.NewRow()
        Next

        stoptime = DateTime.Now
        elapsed_time = stoptime.Subtract(starttime)

        Return elapsed_time

    End Function
    Private Function TestBusinessObjectImport1() As TimeSpan
        Dim CloneBO As New itemsbo

        starttime = DateTime.Now

        For Each tbo As itemsbo In Me.SourceBO.GetEnumerable()
            With CloneBO
                .NewRow()
                ' The copy follows NewRow inside the same With block, so its cost is added on top
                ' of creating the row.
                .orit_Quantity = tbo.orit_Quantity
            End With
        Next

        stoptime = DateTime.Now
        elapsed_time = stoptime.Subtract(starttime)

        Return elapsed_time

    End Function
    Private Function TestBusinessObjectImport2() As TimeSpan
        Dim CloneBO As New itemsbo

        starttime = DateTime.Now

        For Each tbo As itemsbo In Me.SourceBO.GetEnumerable()
            With CloneBO
                .NewRow()
                .orit_Quantity = tbo.orit_Quantity
                .orit_Version = tbo.orit_Version
            End With
        Next

        stoptime = DateTime.Now
        elapsed_time = stoptime.Subtract(starttime)

        Return elapsed_time

    End Function
    Private Function TestBusinessObjectImport3() As TimeSpan
        Dim CloneBO As New itemsbo

        starttime = DateTime.Now

        For Each tbo As itemsbo In Me.SourceBO.GetEnumerable()
            With CloneBO
                .NewRow()
                .orit_Quantity = tbo.orit_Quantity
                .orit_Version = tbo.orit_Version
                .orit_Created = tbo.orit_Created
            End With
        Next

        stoptime = DateTime.Now
        elapsed_time = stoptime.Subtract(starttime)

        Return elapsed_time

    End Function

    Private Function TestBusinessObjectImportDT0() As TimeSpan
        Dim myCloneDataTable As New DataTable
        Dim newRow As DataRow

        Dim mymemstream As New IO.MemoryStream

        ' The schema goes through XML in memory so the clone table gets the source's columns but
        ' none of its rows.
        Me.SourceBO.CurrentDataTable.WriteXmlSchema(mymemstream)
        ' WriteXmlSchema leaves the stream at its end, so without this rewind ReadXmlSchema would
        ' find nothing to read.
        mymemstream.Position = 0
        myCloneDataTable.ReadXmlSchema(mymemstream)

        ' The clock starts after the schema copy, so that setup cost is left out of the result.
        starttime = DateTime.Now

        For Each tbo As itemsbo In Me.SourceBO.GetEnumerable()
            newRow = myCloneDataTable.NewRow
            ' NewRow only makes a detached row, and Rows.Add attaches it, so each pass adds one
            ' row to the table.
            myCloneDataTable.Rows.Add(newRow)
        Next

        stoptime = DateTime.Now
        elapsed_time = stoptime.Subtract(starttime)

        Return elapsed_time

    End Function
    Private Function TestBusinessObjectImportDT1() As TimeSpan
        Dim myCloneDataTable As New DataTable
        Dim newRow As DataRow

        Dim mymemstream As New IO.MemoryStream

        Me.SourceBO.CurrentDataTable.WriteXmlSchema(mymemstream)
        mymemstream.Position = 0
        myCloneDataTable.ReadXmlSchema(mymemstream)

        starttime = DateTime.Now

        For Each tbo As itemsbo In Me.SourceBO.GetEnumerable()
            newRow = myCloneDataTable.NewRow
            ' The column is looked up by name on every pass, and DataRow.Item throws
            ' ArgumentException if the copied schema lacks that name.
            newRow.Item("orit_Quantity") = tbo.orit_Quantity
            myCloneDataTable.Rows.Add(newRow)
        Next

        stoptime = DateTime.Now
        elapsed_time = stoptime.Subtract(starttime)

        Return elapsed_time

    End Function
    Private Function TestBusinessObjectImportDT2() As TimeSpan
        Dim myCloneDataTable As New DataTable
        Dim newRow As DataRow

        Dim mymemstream As New IO.MemoryStream

        Me.SourceBO.CurrentDataTable.WriteXmlSchema(mymemstream)
        mymemstream.Position = 0
        myCloneDataTable.ReadXmlSchema(mymemstream)

        starttime = DateTime.Now

        For Each tbo As itemsbo In Me.SourceBO.GetEnumerable()
            newRow = myCloneDataTable.NewRow
            newRow.Item("orit_Quantity") = tbo.orit_Quantity
            newRow.Item("orit_Created") = tbo.orit_Created
            myCloneDataTable.Rows.Add(newRow)
        Next

        stoptime = DateTime.Now
        elapsed_time = stoptime.Subtract(starttime)

        Return elapsed_time

    End Function
    Private Function TestBusinessObjectImportDT3() As TimeSpan
        Dim myCloneDataTable As New DataTable
        Dim newRow As DataRow

        Dim mymemstream As New IO.MemoryStream

        Me.SourceBO.CurrentDataTable.WriteXmlSchema(mymemstream)
        mymemstream.Position = 0
        myCloneDataTable.ReadXmlSchema(mymemstream)

        starttime = DateTime.Now

        For Each tbo As itemsbo In Me.SourceBO.GetEnumerable()
            newRow = myCloneDataTable.NewRow
            newRow.Item("orit_Quantity") = tbo.orit_Quantity
            newRow.Item("orit_Created") = tbo.orit_Created
            newRow.Item("orit_Version") = tbo.orit_Version
            myCloneDataTable.Rows.Add(newRow)
        Next

        ' The stop time is taken right after the loop, and Button7 reads TotalSeconds from the
        ' returned span.
        stoptime = DateTime.Now
        elapsed_time = stoptime.Subtract(starttime)

        Return elapsed_time

    End Function

End Class
