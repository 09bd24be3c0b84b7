' Stand-in for the maker's helper library: small services (cursor, folders, collections, dates,
' waiting, list positions, password wrapping, translation and web links).
Imports SJVars

Namespace Lorbeto
    Public Class clsSubs
        ' The version of the program that asks.
        Public ReadOnly Property AppVersion As String
            <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
            Get
                Return Reflection.Assembly.GetCallingAssembly.GetName.Version.ToString(3)
            End Get
        End Property

        Public ReadOnly Property InIDE As Boolean
            Get
                Return Debugger.IsAttached
            End Get
        End Property

        Public Sub BusyMouse()
            Cursor.Current = Cursors.WaitCursor
        End Sub

        Public Sub BusyBGmouse()
            Cursor.Current = Cursors.AppStarting
        End Sub

        Public Sub NormalMouse()
            Cursor.Current = Cursors.Default
        End Sub
    End Class

    Public Class clsSpecialFolders
        ' The local application-data folder with the calling program's company and product names, no version.
        <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
        Public Function LocalAppFolderNoVersion() As String
            Dim a As Reflection.Assembly = Reflection.Assembly.GetCallingAssembly
            Dim Company = CType(Attribute.GetCustomAttribute(a, GetType(Reflection.AssemblyCompanyAttribute)), Reflection.AssemblyCompanyAttribute)
            Dim Product = CType(Attribute.GetCustomAttribute(a, GetType(Reflection.AssemblyProductAttribute)), Reflection.AssemblyProductAttribute)
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData),
                                If(Company Is Nothing, "", Company.Company), If(Product Is Nothing, a.GetName.Name, Product.Product))
        End Function

        Public ReadOnly Property MyDocsFolder As String
            Get
                Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            End Get
        End Property
    End Class

    Public Class clsCollections
        ' The collection's strings sorted ascending; keys are dropped.
        Public Sub SortSimpleCollection_DeletesKeys(ByRef Col As Collection)
            Dim Items As New List(Of String)
            For Each o As Object In Col
                Items.Add(CStr(o))
            Next
            Items.Sort(StringComparer.OrdinalIgnoreCase)
            Col.Clear()
            For Each s As String In Items
                Col.Add(s)
            Next
        End Sub
    End Class

    Public Class clsDateFunctions
        Public Function FullEnglishMonthNames(ByVal Month As Integer) As String
            Return Globalization.CultureInfo.InvariantCulture.DateTimeFormat.GetMonthName(Month)
        End Function
    End Class

    Public Class cDelay
        Private Shared LastEvents As Date

        ' Waits while the window keeps painting.
        Public Shared Sub Delay(ByVal Seconds As Single)
            Dim Until As Date = Now.AddSeconds(Seconds)
            While Now < Until
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
        End Sub

        Public Shared Sub DoEvents()
            Application.DoEvents()
        End Sub

        ' Lets the window paint, at most every tenth of a second.
        Public Shared Sub RegularDoEvents()
            If (Now - LastEvents).TotalSeconds < 0.1 Then Exit Sub
            LastEvents = Now
            Application.DoEvents()
        End Sub
    End Class

    ' Remembers the top, focused and selected items of a list view by key.
    Public Class clsListPos
        Private ReadOnly TopKey As String, FocusedKey As String
        Private ReadOnly Selected As New List(Of String)

        Public Sub New(ByVal lv As ListView)
            Try
                If lv.TopItem IsNot Nothing Then TopKey = lv.TopItem.Name
            Catch
            End Try
            If lv.FocusedItem IsNot Nothing Then FocusedKey = lv.FocusedItem.Name
            For Each item As ListViewItem In lv.SelectedItems
                Selected.Add(item.Name)
            Next
        End Sub

        Public Sub Restore(ByVal lv As ListView)
            For Each Key As String In Selected
                If lv.Items.ContainsKey(Key) Then lv.Items(Key).Selected = True
            Next
            If FocusedKey IsNot Nothing AndAlso lv.Items.ContainsKey(FocusedKey) Then lv.Items(FocusedKey).Focused = True
            Try
                If TopKey IsNot Nothing AndAlso lv.Items.ContainsKey(TopKey) Then lv.TopItem = lv.Items(TopKey)
            Catch
            End Try
        End Sub
    End Class

    ' The FTP password kept in the project file: each pair wraps a value reversibly; "" stays "".
    Public Class clsEncrypt
        Friend Shared Function Mix(ByVal Data As Byte(), ByVal Key As String) As Byte()
            Dim Out(Data.Length - 1) As Byte
            For i As Integer = 0 To Data.Length - 1
                Out(i) = Data(i) Xor CByte((AscW(Key(i Mod Key.Length)) + i * 7) And 255)
            Next
            Return Out
        End Function

        Public Function EncryptThenWrapW(ByVal s As String) As String
            If s = "" Then Return ""
            Return Convert.ToBase64String(Mix(System.Text.Encoding.Unicode.GetBytes(s), "yGen2W"))
        End Function

        Public Function EncryptThenWrap(ByVal s As String) As String
            If s = "" Then Return ""
            Return Convert.ToBase64String(Mix(System.Text.Encoding.UTF8.GetBytes(s), "yGen2"))
        End Function
    End Class

    Public Class clsDecrypt
        Public Function DecryptWithUnwrapW(ByVal s As String) As String
            Return Unwrap(s, "yGen2W", System.Text.Encoding.Unicode)
        End Function

        Public Function DecryptWithUnwrap(ByVal s As String) As String
            Return Unwrap(s, "yGen2", System.Text.Encoding.UTF8)
        End Function

        ' An older version stored the value as it was typed.
        Public Function DecryptVB6(ByVal s As String) As String
            Return s
        End Function

        Private Function Unwrap(ByVal s As String, ByVal Key As String, ByVal Enc As System.Text.Encoding) As String
            If s = "" Then Return ""
            Try
                Return Enc.GetString(clsEncrypt.Mix(Convert.FromBase64String(s), Key))
            Catch ex As Exception
                clsShared.cLog.AddAction(ex, Reflection.MethodBase.GetCurrentMethod)
                Return ""
            End Try
        End Function
    End Class

    Public Class clsLocalise
        ' The program ships English only, so texts stay as they are.
        Public Sub TranslateForm(ByVal Frm As Form)
        End Sub
    End Class

    Public Class clsWww
        Public Sub WebSiteVisit(ByVal Address As String)
            clsShared.cFile.RunFile(Address)
        End Sub

        ' Addresses on the update server named by the application setting UpdateServer.
        Private Function ServerLink(ByVal Name As String) As String
            Return clsShared.cFile.AddForwardSlashIfMissing(clsShared.cSettings.sGet("UpdateServer", "http://www.softwaremaker.example/")) & Name
        End Function

        Public Function GenVersionLink(ByVal Program As String, ByVal Beta As Boolean) As String
            Return ServerLink(Program & If(Beta, "BetaVersion.txt", "Version.txt"))
        End Function

        Public Function GenDetailsLink(ByVal Program As String, ByVal Beta As Boolean) As String
            Return ServerLink(Program & If(Beta, "BetaDetails.txt", "Details.txt"))
        End Function
    End Class
End Namespace
