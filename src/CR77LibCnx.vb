' The program's connection module: the database classes (HSIS.BDClasse).
Option Strict Off
Option Explicit On

Module CR77LibCnx

    Public Const crSGBDP_Access As Short = 0
    Public Const crSGBDP_Oracle As Short = 1
    Public Const crSGBDP_SQLServer As Short = 2
    Public Const crSGBDP_MySql As Short = 3
    Public Const crSGBDP_Sybase As Short = 4
    Public Const crSGBDP_Firebird As Short = 5
    Public Const crSGBDP_DB2 As Short = 6

End Module
