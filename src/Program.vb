Module Program

    Sub Main()
        UseDataSource()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub

    ''' <summary>
    ''' Points the business objects at the database named in App.config.
    ''' </summary>
    Friend Sub UseDataSource()
        MicroFour.StrataFrame.Business.BusinessLayer.ConnectionString = Configuration.ConfigurationManager.ConnectionStrings("orderitems").ConnectionString
    End Sub

End Module
