' Declares the PacotesDeInstalacao class, which holds no members or behaviour.
Imports Torvalor.ACCESS
Imports MySql.Data.MySqlClient

Public Class PacotesDeInstalacao


End Class
