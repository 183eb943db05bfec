Imports WinInstaller

Public Class InstallProductTests

    Private ReadOnly _Service As UpdateServiceFixture

    Public Sub New(udtService As UpdateServiceFixture)
        _Service = udtService
    End Sub

    <Fact>
    Public Sub CheckUpdate_SetsTheInstallerWhenTheServiceVersionDiffers()
        ' The installer product is served at version 2.0.
        _Service.AddProduct(14, "ems Installer", "2.0", "ems_Installer.exe=installer")
        ' sURL and sUpdateFile are shared globals that earlier tests may have set. They are
        ' cleared here so the empty check proves CheckUpdate did not write them.
        sURL = "" : sUpdateFile = ""

        Assert.False(CheckUpdate("2.0"))
        Assert.Equal("", sUpdateFile)

        ' Versions compare as strings: "2.00" is not "2.0".
        Assert.True(CheckUpdate("2.00"))
        Assert.Equal("ems_Installer.exe", sUpdateFile)
        ' sURL is set to the product's files folder, as the service reports it.
        Assert.Equal(Path.Combine(_Service.ProductsFolder, "14", "files"), sURL)
    End Sub

    <Fact>
    Public Sub CheckUpdateHost_AsksForProduct12AndFailsWhereItIsMissing()
        Dim strProduct As String = Path.Combine(_Service.ProductsFolder, "12")
        ' Product 12 may remain from an earlier test; deleting it leaves the service without that
        ' product.
        If Directory.Exists(strProduct) Then Directory.Delete(strProduct, True)

        Assert.False(CheckUpdateHost("1.0"))
        ' The last logged request must ask for product 12 with an empty ActiveVersion, even though
        ' "1.0" was passed.
        Assert.Matches("^GetUpdateEXE_v001 .* ProductID=12 ActiveVersion=$", _Service.Requests().Last())

        _Service.AddProduct(12, "ems Installer Host", "1.0", "host.exe=host")
        Assert.True(CheckUpdateHost("1.0"))
        Assert.Equal("host.exe", sUpdateFile)
    End Sub

End Class
