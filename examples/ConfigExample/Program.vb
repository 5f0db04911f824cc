' Example of the myBLL library: saves and reads back a Config.rps, tests the database connection it
' describes and converts a date the way the program stores it.
Imports myBLL

Module Program
    Sub Main()
        RegHelper.init(New Byte() {1, 2, 3, 4, 5, 6, 7, 8}, "example passphrase")

        Dim config As New AuthenticationConfig With {.Server = "127.0.0.1", .Database = "quotes", .User = "reader", .Password = "secret"}
        config.Save()
        Dim loaded As New AuthenticationConfig
        loaded.Load()
        Console.WriteLine("Config.rps read back: server " & loaded.Server & ", database " & loaded.Database & ", user " & loaded.User & ", password " & loaded.Password)

        Console.WriteLine("Connection to the database: " & If(New ConnectionManager().TestConnection(), "open", "not reachable"))

        Console.WriteLine("05-03-2012 as a date: " & BLL_Funcoes.ConverteData("5-3-2012 9:5:7"))
    End Sub
End Module
