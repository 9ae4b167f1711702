' Translates type names between SQL Server, .NET, C# and Java spellings through independent,
' stateless lookup functions. The first three take a SQL Server type name and return, in turn, the
' matching System.Type, the SqlDbType member, or that member's qualified name as text. The last
' two go the other way, from a .NET type name to a C# keyword or a Java type name. The .NET names
' that the first function's types carry, such as System.Int32, are the spellings the last two
' functions accept, so a SQL name can be carried through both steps.
Imports System.Data.SqlClient

Module ModSQLTools

    ''' <summary>
    ''' Matching ignores case because LCase is applied first, so "NVARCHAR" and "nvarchar" both give
    ''' String. Several SQL names share one result: binary, image, timestamp and varbinary all give
    ''' Byte(). A name with no Case leaves t unassigned, so Nothing is returned rather than an
    ''' exception.
    ''' </summary>
    Public Function SQLDbType2DotNetType(ByVal dType As String) As System.Type
        Dim t As System.Type
        Select Case LCase(dType)
            Case "bigint"
                t = GetType(Int64)
            Case "binary"
                t = GetType(Byte())
            Case "bit"
                t = GetType(Boolean)
            Case "char"
                t = GetType(String)
            Case "datetime"
                t = GetType(DateTime)
            Case "decimal"
                t = GetType(Decimal)
            Case "float"
                t = GetType(Double)
            Case "image"
                t = GetType(Byte())
            Case "int"
                t = GetType(Int32)
            Case "money"
                t = GetType(Decimal)
            Case "nchar"
                t = GetType(String)
            Case "ntext"
                t = GetType(String)
            Case "numeric"
                t = GetType(Decimal)
            Case "nvarchar"
                t = GetType(String)
            Case "real"
                t = GetType(Single)
            Case "smalldatetime"
                t = GetType(DateTime)
            Case "smallint"
                t = GetType(Int16)
            Case "smallmoney"
                t = GetType(Decimal)
            Case "sysname"
                t = GetType(String)
            ' A sql_variant column can hold values of different base types, so the broadest type,
            ' Object, is used.
            Case "sql_variant"
                t = GetType(Object)
            Case "text"
                t = GetType(String)
            Case "timestamp"
                t = GetType(Byte())
            Case "tinyint"
                t = GetType(Byte)
            Case "uniqueidentifier"
                t = GetType(System.Guid)
            Case "varbinary"
                t = GetType(Byte())
            Case "varchar"
                t = GetType(String)
        End Select
        Return t
    End Function

    ''' <summary>
    ''' Accepts the same names as SQLDbType2DotNetType and also ignores case. An unrecognized name
    ''' never assigns type, so the enum's default (zero) value is returned without any error.
    ''' </summary>
    Function String2SqlDbType(ByVal dType As String) As SqlDbType
        Dim type As SqlDbType
        Select Case LCase(dType)
            Case "bigint"
                type = SqlDbType.BigInt
            Case "binary"
                type = SqlDbType.Binary
            Case "bit"
                type = SqlDbType.Bit
            Case "char"
                type = SqlDbType.Char
            Case "datetime"
                type = SqlDbType.DateTime
            Case "decimal"
                type = SqlDbType.Decimal
            Case "float"
                type = SqlDbType.Float
            Case "image"
                type = SqlDbType.Image
            Case "int"
                type = SqlDbType.Int
            Case "money"
                type = SqlDbType.Money
            Case "nchar"
                type = SqlDbType.NChar
            Case "ntext"
                type = SqlDbType.NText
            ' SqlDbType has no separate member for numeric, so it shares Decimal; sysname below is
            ' likewise treated as NVarChar.
            Case "numeric"
                type = SqlDbType.Decimal
            Case "nvarchar"
                type = SqlDbType.NVarChar
            Case "real"
                type = SqlDbType.Real
            Case "smalldatetime"
                type = SqlDbType.SmallDateTime
            Case "smallint"
                type = SqlDbType.SmallInt
            Case "smallmoney"
                type = SqlDbType.SmallMoney
            Case "sql_variant"
                type = SqlDbType.Variant
            Case "sysname"
                type = SqlDbType.NVarChar
            Case "text"
                type = SqlDbType.Text
            Case "timestamp"
                type = SqlDbType.Timestamp
            Case "tinyint"
                type = SqlDbType.TinyInt
            Case "varbinary"
                type = SqlDbType.VarBinary
            Case "varchar"
                type = SqlDbType.VarChar
            Case "uniqueidentifier"
                type = SqlDbType.UniqueIdentifier
        End Select
        Return type
    End Function

    ''' <summary>
    ''' Gives, as text, the qualified name of exactly the member String2SqlDbType returns for the
    ''' same input, case for case; for example "VarChar" gives "SqlDbType.VarChar". An unrecognized
    ''' name returns Nothing.
    ''' </summary>
    Function String2SqlDbTypeString(ByVal dType As String) As String
        Dim type As String
        Select Case LCase(dType)
            Case "bigint"
                type = "SqlDbType.BigInt"
            Case "binary"
                type = "SqlDbType.Binary"
            Case "bit"
                type = "SqlDbType.Bit"
            Case "char"
                type = "SqlDbType.Char"
            Case "datetime"
                type = "SqlDbType.DateTime"
            Case "decimal"
                type = "SqlDbType.Decimal"
            Case "float"
                type = "SqlDbType.Float"
            Case "image"
                type = "SqlDbType.Image"
            Case "int"
                type = "SqlDbType.Int"
            Case "money"
                type = "SqlDbType.Money"
            Case "nchar"
                type = "SqlDbType.NChar"
            Case "ntext"
                type = "SqlDbType.NText"
            Case "numeric"
                type = "SqlDbType.Decimal"
            Case "nvarchar"
                type = "SqlDbType.NVarChar"
            Case "real"
                type = "SqlDbType.Real"
            Case "smalldatetime"
                type = "SqlDbType.SmallDateTime"
            Case "smallint"
                type = "SqlDbType.SmallInt"
            Case "smallmoney"
                type = "SqlDbType.SmallMoney"
            Case "sql_variant"
                type = "SqlDbType.Variant"
            Case "sysname"
                type = "SqlDbType.NVarChar"
            Case "text"
                type = "SqlDbType.Text"
            Case "timestamp"
                type = "SqlDbType.Timestamp"
            Case "tinyint"
                type = "SqlDbType.TinyInt"
            Case "varbinary"
                type = "SqlDbType.VarBinary"
            Case "varchar"
                type = "SqlDbType.VarChar"
            Case "uniqueidentifier"
                type = "SqlDbType.UniqueIdentifier"
        End Select
        Return type
    End Function

    ''' <summary>
    ''' The input may be a bare or an assembly-qualified type name; only the text before the first
    ''' comma is looked up. For example, "System.Int32, mscorlib" splits to "System.Int32", which
    ''' after Trim and ToLower matches "system.int32" and returns "int ". Every result ends with one
    ''' space, and any name not listed throws.
    ''' </summary>
    Function SystemType2ValueType(ByVal names As String) As String
        ' IndexOf must be above zero, so a comma at position 0 does not trigger the split and the
        ' whole string goes to the lookup.
        If names.IndexOf(",") > 0 Then
            Dim values As String() = names.Split(",")

            If names.Length > 0 Then
                names = values(0)
            Else
                Throw New Exception("No way! Something wrong ask Harper!")
            End If
        End If

        Select Case names.Trim.ToLower
            Case "system.byte[]"
                Return "byte[] "
            Case "system.boolean"
                Return "bool "
            Case "system.byte"
                Return "byte "
            Case "system.sbyte"
                Return "sbyte "
            Case "system.char"
                Return "char "
            Case "system.decimal"
                Return "decimal "
            Case "system.double"
                Return "double "
            Case "system.single"
                Return "float "
            Case "system.int32"
                Return "int "
            Case "system.uint32"
                Return "uint "
            Case "system.int64"
                Return "long "
            Case "system.uint64"
                Return "ulong "
            Case "system.int16"
                Return "short "
            Case "system.uint16"
                Return "ushort "
            Case "system.string"
                Return "string "
            ' Both "system.date" and "system.datetime" give DateTime. It and Guid are returned
            ' fully qualified because neither has a keyword form.
            Case "system.date"
                Return "System.DateTime "
            Case "system.datetime"
                Return "System.DateTime "
            Case "system.object"
                Return "object "
            Case "system.guid"
                Return "System.Guid "
            Case Else
                Throw New Exception("Type is not defined.!!")
        End Select
    End Function


    ''' <summary>
    ''' Parses its input like SystemType2ValueType: the text before the first comma is kept, then
    ''' trimmed and lowercased, and an unlisted name throws. Some results are wider or different in
    ''' kind than the source type: unsigned types become the signed Java type of the same width,
    ''' sbyte becomes byte, decimal becomes double, Guid becomes String, and both date names become
    ''' java.time.Instant. Only the results for uint64, the date names and object end with a
    ''' trailing space.
    ''' </summary>
    Function SystemType2JavaPrimitiveType(ByVal names As String) As String
        If names.IndexOf(",") > 0 Then
            Dim values As String() = names.Split(",")

            If names.Length > 0 Then
                names = values(0)
            Else
                Throw New Exception("No way! Something wrong ask Harper!")
            End If
        End If

        Select Case names.Trim.ToLower
            Case "system.byte[]"
                Return "byte[]"
            Case "system.boolean"
                Return "boolean"
            Case "system.byte"
                Return "byte"
            Case "system.sbyte"
                Return "byte"
            Case "system.char"
                Return "char"
            Case "system.decimal"
                Return "double"
            Case "system.double"
                Return "double"
            Case "system.single"
                Return "float"
            Case "system.int32"
                Return "int"
            ' Java int has the same 32-bit width as UInt32 but is signed, so a value such as
            ' 3000000000, above 2147483647, does not fit the returned type.
            Case "system.uint32"
                Return "int"
            Case "system.int64"
                Return "long"
            Case "system.uint64"
                Return "long "
            Case "system.int16"
                Return "short"
            Case "system.uint16"
                Return "short"
            Case "system.string"
                Return "String"

            ' Dates Represented by Instant
            ' Shift of gear: IN MS SQL TIME is represented in system datetime system, IN Java i represnted by java.time.Instant 
            Case "system.date"
                Return "java.time.Instant "
            Case "system.datetime"
                Return "java.time.Instant "

            Case "system.object"
                Return "Object "
            ' A Guid is carried as String because it has no primitive Java form in this mapping.
            Case "system.guid"
                Return "String"
            Case Else
                Throw New Exception("Type is not defined.!!")
        End Select
    End Function
End Module
