' Writes one Java source file for each stored-procedure profile in the project, with packages and
' folders that follow the namespace tree. ToCode creates the root folder and passes each child
' namespace to GenByPackage, which recurses depth-first; ToCode then emits the root namespace's
' own procedures. Every class is produced by GenSpClass. All generation shares one StringBuilder,
' m_Code, which GenSpClass clears before each class, so AddLine can only run after ToCode has
' created the builder. ClsHistory, in the same file, plays no part in generation: it builds a
' fixed list of dated change notes.
Imports System.IO
Imports System.Text

''' <summary>
''' An instance holds one project and a tab size. ToCode can be called again because it recreates
''' the builder, and each call rewrites the generated files.
''' </summary>
Public Class GenerateCode_Java_ForAll

    Private m_objProject As WELDETOProject
    ''' <summary>
    ''' Nothing shown changes this value, so it stays 0 and AddLine adds no leading spaces. All
    ''' nesting comes from the explicit TB(n) calls inside the strings passed to AddLine.
    ''' </summary>
    Private m_Indent As Integer = 0
    ''' <summary>
    ''' The number of spaces per indent level. The constructor replaces the default of 4 with the
    ''' caller's value.
    ''' </summary>
    Private m_TabSize As Integer = 4
    ''' <summary>
    ''' Created in ToCode and shared by every generated class. GenSpClass clears it before building
    ''' each class, so at any moment it holds only the class currently being built.
    ''' </summary>
    Private m_Code As System.Text.StringBuilder

    Public Sub New(ByVal o As WELDETOProject, ByVal TabSize As Integer)
        m_TabSize = TabSize
        m_objProject = o
    End Sub

    ''' <summary>
    ''' Emits an empty line ending in CRLF. Because m_Indent is 0, the line has no leading spaces.
    ''' </summary>
    Private Sub AddLine()
        m_Code.Append(TB(m_Indent) + vbCrLf)
    End Sub

    Private Sub AddLine(ByVal str As String)
        m_Code.Append(TB(m_Indent) + str + vbCrLf)
    End Sub

    ''' <summary>
    ''' Indentation is spaces, not tab characters. With a tab size of 4, TB(1) gives 4 spaces and
    ''' TB(2) gives 8, while TB(0) adds nothing.
    ''' </summary>
    Private Function TB(ByVal Tabs As Integer) As String
        Return Space(Tabs * m_TabSize)
    End Function

    ''' <summary>
    ''' Returns the builder's text after all files are written. Because each class clears the
    ''' builder, this is only the last class generated, and the builder holds no text if the project
    ''' has no procedures at all.
    ''' </summary>
    Public Function ToCode(ByVal outputRootFolder As String) As String

        m_Code = New System.Text.StringBuilder(4096)

        '------------------------------------------
        'Setting Root Namespace
        '------------------------------------------
        Dim RootNSName As String = m_objProject.NamespaceProfile.RootNamespace.NamespaceName.ToLower
        Dim rootNode As WELDETONamespace = m_objProject.NamespaceProfile.RootNamespace
        ' CreateDirectory creates any missing parent folders and succeeds quietly when the folder
        ' already exists. FullName supplies the absolute path that is passed down the recursion.
        Dim rootDirInfo As DirectoryInfo = System.IO.Directory.CreateDirectory(Path.Combine(outputRootFolder, RootNSName))

        For Each subns As WELDETONamespace In rootNode.ChildNamespace
            ' Folder names are lowercased in the same way as the package segments, because Java
            ' expects the folder path to match the package. For example, a root "MyApp" with a
            ' child "Orders" gives package "myapp.orders" in <out>/myapp/orders.
            Me.GenByPackage(RootNSName + "." + subns.NamespaceName.ToLower, subns, Path.Combine(rootDirInfo.FullName, subns.NamespaceName.ToLower))
        Next

        ' Procedures placed directly on the root namespace go into package RootNSName and are
        ' written straight into the root folder, after every child package has been generated.
        For Each sptemp As WELDETOStoredProcedureClassProfile In rootNode.ProfileMember
            Me.GenSpClass(RootNSName, sptemp, rootDirInfo.FullName)
        Next

        Return m_Code.ToString
    End Function

    ''' <summary>
    ''' Despite its name, rootPackageName is the full dotted package of nsNode. For example, root
    ''' "MyApp", child "Orders" and grandchild "Reports" reach this method as "myapp.orders.reports"
    ''' with folder &lt;out&gt;/myapp/orders/reports.
    ''' </summary>
    Private Sub GenByPackage(ByVal rootPackageName As String, ByVal nsNode As WELDETONamespace, ByVal packageOutputFolder As String)

        '------------------------------------------------------------
        'Run as Recurssive Function
        '------------------------------------------------------------

        If Not Directory.Exists(packageOutputFolder) Then
            'if the folder does not exists in file system, create it!
            Directory.CreateDirectory(packageOutputFolder)
        End If

        ' Child namespaces are handled before this namespace's own procedures, so output runs
        ' depth-first. This order decides which class text is left in m_Code when ToCode returns.
        If nsNode.ChildNamespace.Count > 0 Then
            'it has sub-namespace!! so, recurssively call itself with new parameters.
            For Each subns As WELDETONamespace In nsNode.ChildNamespace
                ' The package and the folder are extended in step with the same lowercased child
                ' name, which keeps Java's package-to-path match at every depth.
                Me.GenByPackage(rootPackageName + "." + subns.NamespaceName.ToLower, subns, Path.Combine(packageOutputFolder, subns.NamespaceName.ToLower))
            Next
        End If

        For Each sptemp As WELDETOStoredProcedureClassProfile In nsNode.ProfileMember
            ' Each procedure becomes one class in nsNode's package, written into nsNode's folder.
            Me.GenSpClass(rootPackageName, sptemp, packageOutputFolder)
        Next
    End Sub

    Private Sub GenSpClass(ByVal belongToPackage As String, ByVal spNode As WELDETOStoredProcedureClassProfile, ByVal outputDir As String)
        'package declare
        m_Code.Clear()
        ' ToTitleCase uses the current thread culture. It uppercases the first letter of each word
        ' and lowercases the rest, except that words written entirely in capitals are left
        ' unchanged. So "getorders" and "getOrders" both become "Getorders", while "GETORDERS"
        ' stays as it is. The same name is used for the file, as Java requires for a public class.
        Dim ClassName As String = Threading.Thread.CurrentThread.CurrentCulture.TextInfo.ToTitleCase(spNode.StoredProcedureName)

        ' Java requires the package statement to come first. belongToPackage is already dotted and
        ' lowercased by the callers.
        AddLine("package " + belongToPackage + ";")
        AddLine()
        AddLine("public final class " + ClassName + " {")

        ' A Param class is emitted only when the parameter set exists and its first table has at
        ' least one row, so a procedure without parameters gets no Param class.
        If Not IsNothing(spNode.Parameters.GetClassContentDataSet()) AndAlso spNode.Parameters.GetClassContentDataSet.Tables(0).Rows.Count > 0 Then
            'parameter class
            '----------------------------------------------
            AddLine(TB(1) + "public static final class Param ")
            AddLine(TB(1) + "{")
            For Each drv As DataRow In spNode.Parameters.GetClassContentDataSet.Tables(0).Rows
                ' The row is read with "description" and "length" although WELDETOClassContent
                ' names the columns "Description" and "Length". DataRow lookup by name falls back
                ' to a case-insensitive match, so both resolve to the same column.
                Dim str As String = Convert.ToString(drv("description"))
                ' The enumeration text is added only when the column holds a non-empty string.
                If CType(drv("Enumeration"), String).Length > 0 Then
                    str += (", Enumeration value(s) are: " + CType(drv("Enumeration"), String) + " ")
                End If
                ' The default value is trimmed and its CRLF pairs become spaces so that the note
                ' stays on one Java line; text after a line break would fall outside the //
                ' comment and no longer compile. Type prints the stored System.Type's full name,
                ' giving for example "Customer id Default:0 Type:System.Int32 Length:4".
                str += "Default:" + Convert.ToString(drv("Default")).Trim.Replace(vbCrLf, " ") + " Type:" + Convert.ToString(drv("Type")) + " Length:" + Convert.ToString(drv("length"))
                ' The Nullable column is a Boolean in the content table, so Convert.ToBoolean
                ' reads it directly.
                If (Not Convert.ToBoolean(drv("Nullable"))) Then
                    str += ", Nullable: No"
                Else
                    str += ", Nullable: Yes"
                End If

                ' In Java, "///" is simply a line comment, placed above the field it describes.
                AddLine(TB(2) + "/// " + str)
                ' The type mapper receives the trimmed, lowercased full type name, for example
                ' "system.int32". Every "@" is removed from the name, so "@OrderId" becomes the
                ' field OrderId. Fields are public and mutable; final applies only to the class.
                AddLine(TB(2) + "public " + SystemType2JavaPrimitiveType(Convert.ToString(drv("Type")).Trim.ToLower) + " " + CType(drv("Name"), String).Replace("@", "") + ";")
                AddLine()
            Next
            AddLine(TB(1) + "}")

        End If

        ' A Row class is produced only for RECORDSET procedures. VOID and SCALAR procedures get at
        ' most a Param class.
        If spNode.ReturnType = WELDETOClassProfile.WELDETOClassProfileReturnType.RECORDSET Then
            'record structure
            '----------------------------------------------
            If Not IsNothing(spNode.ReturnResultSchema.GetClassContentDataSet) Then
                AddLine(TB(1) + "public static final class Row")
                AddLine(TB(1) + "{")
                For Each drv As DataRow In spNode.ReturnResultSchema.GetClassContentDataSet.Tables(0).Rows
                    Dim str As String = Convert.ToString(drv("description"))
                    ' Result columns carry no default or enumeration, so only the description,
                    ' type, length and nullability are noted.
                    str += ", Type:" + Convert.ToString(drv("Type")) + " Length:" + Convert.ToString(drv("length"))

                    If (Not Convert.ToBoolean(drv("Nullable"))) Then
                        str += ", Nullable: No"
                    Else
                        str += ", Nullable: Yes"
                    End If

                    AddLine(TB(2) + "/// " + str)
                    ' Every result column becomes a String field whatever its Type, and the name
                    ' is used verbatim, with no "@" removed.
                    AddLine(TB(2) + "public String " + (CType(drv("Name"), String)) + ";")
                    AddLine()
                Next

                AddLine(TB(1) + "}")
                AddLine()

            End If

        End If

        ' Closes the outer class, so each file holds exactly one top-level class.
        AddLine("}")

        'write class file
        Dim classFQPath As String = Path.Combine(outputDir, ClassName + ".java")
        ' WriteAllText creates or overwrites the file and writes UTF-8 without a byte order mark.
        ' A second procedure whose title-cased name is the same in the same folder replaces the
        ' earlier file.
        File.WriteAllText(classFQPath, m_Code.ToString)
    End Sub
End Class

''' <summary>
''' One change-note entry, made of a date label and its text.
''' </summary>
Public Class ClsHistory

#Region " Constructor "
    ''' <summary>
    ''' Both values are stored exactly as given, with no parsing or checks.
    ''' </summary>
    Public Sub New(ByVal sD As String, ByVal sH As String)
        strDate = sD
        strHistory = sH
    End Sub
#End Region

#Region " Private Member "
    ''' <summary>
    ''' These fields are public despite the region name. The date is free text and is never parsed
    ''' as a date.
    ''' </summary>
    Public strDate As String
    Public strHistory As String
#End Region

#Region " Get History "
    ''' <summary>
    ''' Shared; it builds a new list on every call. Because every entry is inserted at index 0, the
    ''' returned order is the reverse of the order written here: the last entry built is at index 0
    ''' and the first one ends the list.
    ''' </summary>
    Public Shared Function GetHistory() As ArrayList

        Dim objAryHistory As New ArrayList
        Dim hist As ClsHistory

        hist = New ClsHistory("2003/02/21", "The concept of Obbligato has been created by Lin Shu-Wen(Vireo).")
        ' Insert(0, ...) shifts every entry already in the list back by one place.
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/03/12", "Adding working history window for keeping update revision history.")
        objAryHistory.Insert(0, hist)

        ' Entries with several items join them with vbCrLf, so strHistory can contain line breaks
        ' that any display has to handle.
        hist = New ClsHistory("2003/03/13", "1. Adding windows management." + vbCrLf + _
                                            "2. Re-Arranged menu items, make it look more friendly." + vbCrLf + _
                                            "3. Content changed window closing controls." + vbCrLf + _
                                            "4. Implement Class Generate Wizard for stored procedure.")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/03/14", "1. Implement user control [define class name]  for stored procedure class code generator." + vbCrLf + _
                                            "2. Implement user control [define Sp parameters]  for stored procedure class code generator." + vbCrLf + _
                                            "4. Implement Class Generate Wizard for stored procedure.")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/03/18", "1. Allow user save Obbligato class profile then retrieve it." + vbCrLf + _
                                            "2. Separate SP/TB code generate module" + vbCrLf + _
                                            "3. Finish Stored Procedur code generator")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/03/20", "1. Finish stored procedure code generator." + vbCrLf)
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/03/27", "1. Obbligato has several major changes.")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/04/02", "1. Finish new Obbligato Project Wizard." + vbCrLf + _
                                            "2. Implementing Main Window... so complicate.")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/04/03", "1. 我忘記繳房租了，天啊！" + vbCrLf + _
                                            "2. Finish Namespace View!" + vbCrLf + _
                                            "3. Finish SQL Table View!" + vbCrLf + _
                                            "4. Finish SQL Stored Procedure View!")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/04/04", "1. Encapsulate ModGenerateTBCode to WELDETOGenerateCodeForTable.")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/04/06", "1. 重新整理Obbligato 專案類別，訂立較為標準化的繼承與包含規格。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/04/07", "1. 更改所有的 ClassContent 存放欄位的資料型態為 Type，以維持一致性原則。 " + vbCrLf + _
                                            "2. 整合各個模組的內容，並訂立物件彼此溝通的標準機制。" + vbCrLf + _
                                            "3. 完成與資料庫自動溝通之能力，所有的TABLE目前可以自動產生 Profile 不用在經過精靈產生。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/04/08", "1. 增加範本檔案的處理，並且可以加密範本檔案。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/04/09", "1. 增加 SQLTableInfo 用來協助查詢SQL Server上的TABLE資訊！！" + vbCrLf + _
                                            "2. 取消 TableClassProfile 的靜態函數 GetTableName，改由 SQLTableInfo 負責。" + vbCrLf + _
                                            "3. 加入專案管理的檔案修改放棄提示。" + vbCrLf + _
                                            "4. 專案資訊中加入 Table / Stored Procedure 修改的能力。" + vbCrLf + _
                                            "5. 增加 SQLStoredProcedureInfo 協助查詢 SQL Server 上的 Stored Procedure 資訊，特別是 Schema Ver。" + vbCrLf + _
                                            "6. 完成 Stored Procedure 點選新增的功能。" + vbCrLf + _
                                            "7. 主畫面的 Namespace 操作會導致右邊SQL Stored Procedure 更新上出現怪問題！！" + vbCrLf + _
                                            "8. Vireo精神：第七點的問題，我已經改正完畢！！現在是2003/04/10 AM:01:07 我要去健身了。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/04/10", "1. 繼續整理產生 Stored Procedure 的 Class Generator，不過在整理之前，先設計產生基本的範本檔案的 Generator Class." + vbCrLf + _
                                            "2. 增加產生 Base 、 Namespace 、 最終結果的程式產生器。" + vbCrLf + _
                                            "3. 整合測試通過！！現在只剩下修正細節了！！")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/04/12", "1. 繼續改進產生 Stored Procedure 的產生器。" + vbCrLf + _
                                            "2. 對 Stored Procedure 增加了產生 DataSet 的轉換程式。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/04/13", "1. Implement the final step, compiler the source. " + vbCrLf + _
                                            "2. The Obbligato Class Generator Version is jump to 2.1")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/04/22", "1. Kelan 友情贊助修改好的SQL 範本已經出爐，解決註解的問題了！" + vbCrLf + _
                                            "2. 對於 Stored Procedure 支援兩種呼叫方式，一種傳回物件陣列，另外則是傳回DATASET。")
        objAryHistory.Insert(0, hist)


        hist = New ClsHistory("2003/04/23", "1. The Obbligato Helper Stored Procedure has been updated." + vbCrLf + _
                                            "2. The failure message of getting parameters information from stored procedure will be shown to inform user that stored procedure is not qualified by Obbligato specification.")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/05/02", "1. Changed the project name to Obbligato" & vbCrLf & _
                                            "2. Obbligato：必要的伴奏。一種狂烈的對位式旋律，在獨奏/唱者「後面」演奏，通常是為了達到某種效果。知名的例子：紐奧爾良﹝New Orleans﹞的單簧管﹝Clarinet﹞在短號﹝Trombone﹞後面演奏；另外一個例子：Lester Young的薩克斯風在Billie Holiday的歌聲後悠揚響起。一種不可或缺的背景音樂，大概就是所謂的「焦孟不離」的意思。" & vbCrLf)
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/05/04", "1. 修正了進版的畫面！我拿走了 Dedicate to Dana 的字眼！唉！" & vbCrLf & _
                                            "2. 我改進了 VBCAdapter.exe 與 Build 專案的程序，使其更穩定與完整！" & vbCrLf & _
                                            "3. Obbligato Class Generator 正式改名為 Obbligato." & vbCrLf & _
                                            "4. 版本演進至 2.8")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/05/05", "1. 新的 Obbligato 加強了對 Stored Procedure 中的 Enumeration 參數型別的加強！" & vbCrLf & _
                                            "2. 並將版本號碼更新為 3.0")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/05/07", "1. 產生 Set_  系列的程式碼之Enumeration 參數取得時忘記冠上 Stored Procedure Name 。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/05/08", "1. 修復對於產生 Stored Procedure Code 之 bit 系列支援！")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/05/11", "1. 因應 sp_default 為 null 值而改寫取得 Stored-Procedure 的方式。" & vbCrLf & _
                                            "2. 加入新的 update all 的功能。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/05/19", "1. 修正 Temp Table 無法藉由 Da.fillSchema() 取得 Recordset 結構之問題。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/05/28", "1. 改進歡迎畫面可以淡出淡入。" & vbCrLf & _
                                            "2. 修正如果字串型別長度為-1時，就不會產生驗證參數長度的判斷。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/06/06(3.6)", "1. Obbligato 對於某些回傳 Recordset 的與儲存程序沒有辦法接收回傳資料表格定義作解決。該問題為Stored-Procedure 寫作上的問題。" & vbCrLf & _
                                            "2. 就一個單引號害死兩個資訊人！！ getSpParameterList 的 default 傳回值沒有刪除單引號，導致字串截斷！")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/06/11(3.7)", "1. 如果 stored-procedure 沒有傳回正確的訊息！應予以提醒。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/06/20(3.8)", "1. 更新spWELDETO_Parameter_list。" & vbCrLf & _
                                            "2. 再取得 sp_default 時，如果型別為 bit ，則在轉換資料的過程無法 parser 成 true/false 之問題！")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/06/26(3.81)", "1. 因為拼字錯誤導致產生 double 類型的 object array 會少掉一個 )。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/06/26(3.9)", "1. 改進 IsValidate() 例外的提示能力。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/07/04(3.9.1)", "1. 修正使用 ArrayList 需 Imports System.Collections 於產生的程式碼之中。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/07/10(4.0 Working Draft))", "1. 新增功能==>產生C＃服務程式。採用新的物件架構「參數類別一律命名為（Param），結果類別一律命名為（Row）」。" & vbCrLf & _
                                                        "2. 新增功能==>VOID/SCALAR 採用 Execute() Method, Recordset 採用 Fill(ObjArr)/Fill(DS) Method." & vbCrLf & _
                                                        "3. 新增功能==>測試 Stored Procedure 之功能。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/07/14(4.1))", "1. 完成對C＃語言支援的能力，目前在 Build C# 功能中支援所有C#語言的特性。，另外物件模型也不同於 VB.NET 版本。" & vbCrLf & _
                                               "2. 在使用者介面上也做了許多的改進。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/07/15(4.1.1))", "1. 在生成資料庫資訊的頁面發生了一個 sqlClient 的例外需要處理。目前已經解決。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/07/22-23(4.3.0)", "1. (C#)改寫 Parameter Class 使其 type strong。" & vbCrLf & _
                                                      "2. (C#)所有的 class 加上 sealed 關鍵字，避免使用者再次繼承使用。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/07/24(5.0.0)", "1. (C#) 改進所有 C# Pattern 檔案，並支援所有的 Sql Server Data Type。" & vbCrLf & _
                                                   "2. (C#) Parameter class 之建構子會處理關於 stored-procedure 預設值的問題。" & vbCrLf & _
                                                   "3. (C#) 改進呼叫執行 Execute() 系列函數，確保所有的 stored-procedure 參數均會被填入。" & vbCrLf & _
                                                   "4. (C#) 改進取得 Stored-Procedure 之方法。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/07/25(5.0.0)", "1. (GUI) 換了一個新的歡迎畫面。還有介面的配色。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2003/07/30(5.1.0)", "1. 再取得 spParameterDescription 時特別加註 thrown by spParameterDescription." & vbCrLf & _
                                                   "2. 再取得 Enumeration 新增裁切空白字元的能力。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2004/08/30(5.3.0)", "1. 修改連線字串中如果出現＼在C＃語言中將會發生錯誤的跳脫字元例外！")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2004/10/29(5.4.0)", "1. 修改連線字串由 protected 改成 public ，並更新範本。" & vbCrLf & _
                                                   "2. 修理不同namespace需要引入Obbligato命名空間。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2004/10/29(5.4.1)", "1. 新增SQL Connection Profile Panel 沒有指定InitialCatalog至ConnProfile臭蟲。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2005/06/30(5.4.2)", "1. 開放使用者修改 Connection String（DataProvider開放為 public）。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2005/10/20(5.4.3)", "1. 修正支援 nText 型別的參數。" & vbCrLf & _
                                                   "2. 修正Parameter 對 nText資料型別檢查之限制（不檢查Max）。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2005/10/24(5.4.4)", "1. 取消 nText 資料型別的長度檢查（Length Check, ClsGenerateCode_CS_ForSP.cs" & vbCrLf & _
                                                   "2. 主畫面實在太醜了，要重寫沒力氣。先改改顏色好了，等有空在找學弟一起改寫。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2005/10/25(5.4.5)", "1. 因為5.3.3-4改版導致的bug已經完成修正。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2005/11/01(5.5.0)", "1. 不再支援 VB.NET 產出的服務碼。" & vbCrLf & _
                                                   "2. 不再支援 Table Class，這當初可能是規劃錯誤！" & vbCrLf & _
                                                   "3. 重大改進：支援 Nested Namespace，以改良Stored Procedure沒有辦法支援命名空間的問題！" & vbCrLf & _
                                                   "4. 備註：其實 WELDETONamespaceProfile 早就該廢掉了，當初規劃Obbligato時因為物件與樹狀結構觀念不成熟導致Namespace，只能支援一層而已，這是不合時宜的作法了。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2005/11/16(5.5.1)", "1. 修正：Namespace面版的Update功能按鈕沒有發揮作用。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2005/11/27(5.5.2)", "1. 修正：Namespace面版的Update功能按鈕按下後的bug。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2005/12/16(5.5.3)", "1. 修正：新增 smallmoney 型別支援。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2006/04/23(5.6.0)", "1. DataProvider 在先前版本未設想到SqlConnection在執行時可能花費大量時間，若同時有兩個周??共同使用了同一條Connection將導致例外發生！" & vbCrLf & _
                                                    "2. 新版由 DataProvider 負責創見 Connection 與 Command 物件，並由呼叫的 SP 負責關閉 Connection 好讓 Connection 可以回到 ADO .NET 的 Connection Pool 管理機制！")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2006/04/30(5.7.0)", "1. 修整 spWELDETO_ParameterList 那支 Stored Procedure，原因是因為資料行與插入的資料行數量不一致。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2007/01/03(5.7.1)", "1. 修整產生服務程式時，應自動略過檢查 value 為 null 的資料長度，避免發生NullException")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2009/01/07(5.7.2)", "1. 修正在不同.net platform下, SqlDbType的toString()有可能包含culture info進而導致產製程式碼出問題!")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2011/04/16(5.8)", "1. 修改當ExecuteArr()時，若沒有資料的狀況下應該回傳 0-length 的陣列，而非null。這樣子可以改善客戶端程式碼品質，避免出現NullReferenceException。" & vbCrLf & _
                                                 "2. 把AssemblyInfo註解起來，免得客戶端在創建新的專案時與既有Assembly Info衝突。" & vbCrLf & _
                                                 "3. 更換LOGO")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2015/10/30(5.8.1)", "1. 移除nvarchar, ntext字串長度在參數類別下的檢查，以後不會因此而發生SpParameterException。" & vbCrLf & _
                                                 "2. 取消 objP.IsValidate() 功能")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2015/11/02(5.8.1x)", "1. 取消VOID系列執行後丟出的SpSuccessException，希望提高大量呼叫時的效能。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2016/10/11(6.0)", "1. 取消Obbligato命名空間。" & vbCrLf & _
                                                 "2. 核心函式庫移至客戶端的命名空間，因此允許多份連線字串各自存在。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2016/10/11(6.1)", "1. 核心函式庫移至客戶端的命名空間，因此允許多份連線字串各自存在。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2017/04/14(6.2)", "1. 核心函式庫僅存在於Root Namespace。" & vbCrLf & _
                                                 "2. 不再封裝SqlException, 此部份由客戶程式自行處理。" & vbCrLf & _
                                                 "3. DataProvider新增CommandTimeout欄位可由客戶程式設定。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2019/08/19(6.3)", "1. 建立專案時取用 master 資料的 SQL 陳述式一律改成小寫。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2020/01/27(7.0)", "1.不再支援產製VB.NET原始碼。" & vbCrLf & _
                                                 "2.移除spXXXException任何執行錯誤都直接反映給客戶程式。" & vbCrLf & _
                                                 "3.Stored Procedure不用再明確宣告@MSG1/@MSG2" & vbCrLf & _
                                                 "4.新增產生WEB API功能")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2020/04/01(7.1)", "1.修正ExecuteArr(), ExecuteDT() 未正確關閉連線導致pool溢載。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2020/04/15(7.2)", "1.修正WEB API，產製以ASPNET CORE API為基礎的程式碼。" & vbCrLf & _
                                                 "2.增加WEB API Key 驗證，避免API被非授權使用。")
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2020/10/20(7.3)", "1.修正WEB API，取代IHttpActionResult為IActionResult。" & vbCrLf)
        objAryHistory.Insert(0, hist)

        hist = New ClsHistory("2021/3/8(8.0)", "1.支援產出RESTful API Data Model Class (JAR file)" & vbCrLf & _
                                               "2.修正WEB API將依照Namespace名稱分Route"
                                               )
        objAryHistory.Insert(0, hist)
        ' The ArrayList is untyped, so callers must cast each item back to ClsHistory.
        Return objAryHistory

    End Function
#End Region

End Class
