' Stand-in for the vendor's update service, which cannot be had here. It answers, as SOAP 1.1
' over HTTP, the operations that WinInstaller calls, from a folder of products:
'
'     UpdateService.exe <service URL> <products folder>
'
' The products folder holds one folder per product ID with name.txt (the product's name),
' version.txt (its version) and files\ (its files, subfolders kept). A product's version ID is
' 1000 + its ID, its hardware version ID 2000 + its ID. Every call is appended to requests.log
' in the products folder. The licence operations always refuse: their answer is empty.
Imports System.Net

Module UpdateService

    Private ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly Service As XNamespace = "http://update.vendor.example/"

    Private _ProductsFolder As String

    Function Main(ByVal args As String()) As Integer
        Dim udtServiceUri As New Uri(args(0))
        _ProductsFolder = IO.Path.GetFullPath(args(1))

        Dim udtListener As New HttpListener()
        udtListener.Prefixes.Add(udtServiceUri.GetLeftPart(UriPartial.Authority) & "/")
        udtListener.Start()
        Console.WriteLine("Update service stand-in at " & udtServiceUri.ToString() & " serving " & _ProductsFolder)

        Do
            Dim udtContext As HttpListenerContext = udtListener.GetContext()

            Try
                If udtContext.Request.HttpMethod = "POST" AndAlso udtContext.Request.Url.AbsolutePath = udtServiceUri.AbsolutePath Then
                    Answer(udtContext)
                Else
                    udtContext.Response.StatusCode = 404
                End If
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString())
                udtContext.Response.StatusCode = 500
            End Try

            udtContext.Response.Close()
        Loop
    End Function

    Private Sub Answer(ByVal udtContext As HttpListenerContext)
        Dim udtCall As XElement

        Using udtReader As New IO.StreamReader(udtContext.Request.InputStream)
            udtCall = XDocument.Parse(udtReader.ReadToEnd()).Root.Element(Soap + "Body").Elements().First()
        End Using

        Dim strOperation As String = udtCall.Name.LocalName
        IO.File.AppendAllText(IO.Path.Combine(_ProductsFolder, "requests.log"), strOperation & String.Concat(udtCall.Elements().Select(Function(x) " " & x.Name.LocalName & "=" & x.Value)) & Environment.NewLine)

        Dim udtBody As XElement

        Select Case strOperation
            Case "CheckProductVersionList_v001"
                Dim intProductIDs = udtCall.Element(Service + "ProductIDList").Elements().Select(Function(x) CInt(x.Value))
                udtBody = Result(strOperation, intProductIDs.Where(Function(x) IO.Directory.Exists(ProductFolder(x))).Select(AddressOf ProductVersion))

            Case "GetDownloadFileList_v002"
                udtBody = Result(strOperation, DownloadFiles(CInt(udtCall.Element(Service + "ProductVersionID").Value) - 1000))

            Case "SetUpdateCompleted_v002"
                udtBody = New XElement(Service + (strOperation & "Response"))

            Case "GetUpdateEXE_v001"
                udtBody = Result(strOperation, UpdateEXE(CInt(udtCall.Element(Service + "ProductID").Value)))

            Case "CheckLicenseBySystemCodeAndHardwareCode_v001", "CheckLicenseKeyByHardwareCode_v001", "GetLicenseKeyByHardwareCode_v001"
                udtBody = New XElement(Service + (strOperation & "Response"))

            Case Else
                udtContext.Response.StatusCode = 500
                udtBody = New XElement(Soap + "Fault", New XElement("faultcode", "soap:Client"), New XElement("faultstring", "Unknown operation " & strOperation))
        End Select

        Dim udtEnvelope As New XDocument(New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName), New XElement(Soap + "Body", udtBody)))
        Dim bytAnswer As Byte() = New Text.UTF8Encoding(False).GetBytes(udtEnvelope.ToString(SaveOptions.DisableFormatting))

        udtContext.Response.ContentType = "text/xml; charset=utf-8"
        udtContext.Response.OutputStream.Write(bytAnswer, 0, bytAnswer.Length)
    End Sub

    Private Function Result(ByVal strOperation As String, ByVal objContent As Object) As XElement
        Return New XElement(Service + (strOperation & "Response"), New XElement(Service + (strOperation & "Result"), objContent))
    End Function

    Private Function ProductFolder(ByVal intProductID As Integer) As String
        Return IO.Path.Combine(_ProductsFolder, intProductID.ToString())
    End Function

    Private Function ProductText(ByVal intProductID As Integer, ByVal strFile As String) As String
        Return IO.File.ReadAllText(IO.Path.Combine(ProductFolder(intProductID), strFile)).Trim()
    End Function

    Private Function ProductFiles(ByVal intProductID As Integer) As String()
        Dim strFilesFolder As String = IO.Path.Combine(ProductFolder(intProductID), "files")
        If Not IO.Directory.Exists(strFilesFolder) Then Return New String() {}

        Dim strFiles As String() = IO.Directory.GetFiles(strFilesFolder, "*", IO.SearchOption.AllDirectories)
        Array.Sort(strFiles, StringComparer.Ordinal)
        Return strFiles
    End Function

    Private Function ProductVersion(ByVal intProductID As Integer) As XElement
        Return New XElement(Service + "ProductVersion_v001",
                            New XElement(Service + "HardwareProductVersionID", 2000 + intProductID),
                            New XElement(Service + "ProductID", intProductID),
                            New XElement(Service + "ProductText", ProductText(intProductID, "name.txt")),
                            New XElement(Service + "ProductVersionID", 1000 + intProductID),
                            New XElement(Service + "ProductVersionText", ProductText(intProductID, "version.txt")),
                            New XElement(Service + "DownloadSize", ProductFiles(intProductID).Sum(Function(x) New IO.FileInfo(x).Length)))
    End Function

    ' A file's SubFolder is its folder below files\, written "\a\b" as the program joins it.
    Private Function DownloadFiles(ByVal intProductID As Integer) As IEnumerable(Of XElement)
        Dim strFilesFolder As String = IO.Path.Combine(ProductFolder(intProductID), "files")

        Return ProductFiles(intProductID).Select(Function(strFile) New XElement(Service + "DownloadFile_v001",
                            New XElement(Service + "FileName", IO.Path.GetFileName(strFile)),
                            New XElement(Service + "SubFolder", IO.Path.GetDirectoryName(strFile).Substring(strFilesFolder.Length).Replace(IO.Path.DirectorySeparatorChar, "\"c)),
                            New XElement(Service + "Content", Convert.ToBase64String(IO.File.ReadAllBytes(strFile)))))
    End Function

    ' The installer is the product's first file.
    Private Function UpdateEXE(ByVal intProductID As Integer) As IEnumerable(Of XElement)
        Dim strFiles As String() = If(IO.Directory.Exists(ProductFolder(intProductID)), ProductFiles(intProductID), New String() {})
        If strFiles.Length = 0 Then Return {New XElement(Service + "Return", "NOT FOUND")}

        Return {New XElement(Service + "Return", "OK"),
                New XElement(Service + "TargetPath", IO.Path.GetDirectoryName(strFiles(0))),
                New XElement(Service + "TargetFile", IO.Path.GetFileName(strFiles(0))),
                New XElement(Service + "Version", ProductText(intProductID, "version.txt"))}
    End Function

End Module
