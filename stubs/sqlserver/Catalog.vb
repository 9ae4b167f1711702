''' <summary>
''' What the stand-in serves, read from the catalog file that its user writes: SQL logins and
''' databases with their stored procedures. See sample.xml for the format.
''' </summary>
Public Class Catalog
    Public ReadOnly Logins As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Databases As New List(Of Database)

    Public Shared Function Load(ByVal file As String) As Catalog
        Dim doc = XDocument.Load(file)
        Dim c As New Catalog
        For Each l In doc.Root.Elements("login")
            c.Logins(CStr(l.@name)) = CStr(l.@password)
        Next
        For Each d In doc.Root.Elements("database")
            Dim db As New Database With {.Name = d.@name}
            For Each p In d.Elements("procedure")
                Dim proc As New Procedure With {.Name = p.@name, .SchemaVersion = If(p.@schemaVersion, "1"),
                                                .ReturnStatus = CInt(If(p.@return, "0"))}
                Dim h = p.Element("header")
                If h IsNot Nothing Then proc.Remark = If(h.@remark, "") : proc.Result = If(h.@result, "")
                For Each a In p.Elements("parameter")
                    proc.Parameters.Add(New Parameter With {.Name = a.@name, .Type = a.@type, .Length = CInt(If(a.@length, "0")),
                        .DefaultValue = a.@default, .Description = If(a.@description, ""), .Enumeration = If(a.@enum, "")})
                Next
                For Each col In p.Elements("column")
                    proc.Columns.Add(New Column With {.Name = col.@name, .Type = col.@type, .Length = CInt(If(col.@length, "0")),
                        .Nullable = If(col.@nullable, "true") = "true", .Scale = CInt(If(col.@scale, "0"))})
                Next
                For Each r In p.Elements("row")
                    proc.Rows.Add(r.Elements("value").Select(Function(v) If(v.@null = "true", Nothing, v.Value)).ToArray())
                Next
                db.Procedures.Add(proc)
            Next
            c.Databases.Add(db)
        Next
        Return c
    End Function

    Public Function FindDatabase(ByVal name As String) As Database
        Return Databases.FirstOrDefault(Function(d) String.Equals(d.Name, name, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

Public Class Database
    Public Name As String
    Public ReadOnly Procedures As New List(Of Procedure)

    ''' <summary>Finds a procedure by name, as SQL Server does: case-insensitive, with or without its schema.</summary>
    Public Function FindProcedure(ByVal name As String) As Procedure
        ' PlainName keeps only the part after the last dot, so the schema is ignored and
        ' "other.Name" finds the same procedure as "dbo.Name", whereas SQL Server looks the name
        ' up in the schema given.
        Dim plain = PlainName(name)
        Return Procedures.FirstOrDefault(Function(p) String.Equals(p.Name, plain, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>"[dbo].[Name]" or "dbo.Name" becomes "Name".</summary>
    Public Shared Function PlainName(ByVal name As String) As String
        Dim last = name.Split("."c).Last().Trim()
        Return last.TrimStart("["c).TrimEnd("]"c)
    End Function
End Class

Public Class Procedure
    Public Name As String
    Public SchemaVersion As String
    Public ReturnStatus As Integer
    ''' <summary>Nothing when the procedure's text has no header.</summary>
    Public Remark As String
    Public Result As String
    Public ReadOnly Parameters As New List(Of Parameter)
    Public ReadOnly Columns As New List(Of Column)
    Public ReadOnly Rows As New List(Of String())
End Class

Public Class Parameter
    Public Name As String
    Public Type As String
    Public Length As Integer
    ''' <summary>The declared default without its quotes; Nothing when none is declared.</summary>
    Public DefaultValue As String
    Public Description As String
    Public Enumeration As String
End Class

Public Class Column
    Public Name As String
    Public Type As String
    Public Length As Integer
    Public Nullable As Boolean
    Public Scale As Integer
End Class
