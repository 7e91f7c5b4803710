''' <summary>
''' The business object of the table orderitems.
''' </summary>
Public Class itemsbo
    Inherits MicroFour.StrataFrame.Business.BusinessLayer

    ''' <summary>
    ''' Gives the table its three typed columns up front, so a row added by NewRow already has them
    ''' before any value is set, and a later FillDataTable fills into this same table.
    ''' </summary>
    Public Sub New()
        Me.CurrentDataTable.TableName = "orderitems"
        Me.CurrentDataTable.Columns.Add("orit_Quantity", GetType(Integer))
        Me.CurrentDataTable.Columns.Add("orit_Version", GetType(Integer))
        Me.CurrentDataTable.Columns.Add("orit_Created", GetType(DateTime))
    End Sub

    Public Property orit_Quantity() As Integer
        Get
            ' Throws when no row is current, as right after FillDataTable resets the index to -1,
            ' or when the column still holds DBNull, as in a fresh row before its setter runs.
            Return CInt(Me.CurrentRow("orit_Quantity"))
        End Get
        Set(ByVal value As Integer)
            Me.CurrentRow("orit_Quantity") = value
        End Set
    End Property

    Public Property orit_Version() As Integer
        Get
            Return CInt(Me.CurrentRow("orit_Version"))
        End Get
        Set(ByVal value As Integer)
            Me.CurrentRow("orit_Version") = value
        End Set
    End Property

    Public Property orit_Created() As DateTime
        Get
            Return CDate(Me.CurrentRow("orit_Created"))
        End Get
        Set(ByVal value As DateTime)
            Me.CurrentRow("orit_Created") = value
        End Set
    End Property

End Class
