''' <summary>
''' PrintSet.ini as Module1 reads and writes a state's printer offsets through INIRead and INIWrite.
''' </summary>
Public Class PrinterSettingsFileTests

    Private ReadOnly IniFile As String = Path.Combine(ProgramDriver.ProgramFolder, "PrintSet.ini")

    <Fact>
    Public Sub OffsetsAreWrittenAndReadBackByStateWithoutRegardToCase()
        ProgramDriver.FreshInstall()
        gSlipNumber_H_Align = 700 : gSlipNumber_V_Align = 50
        gMB_H_Align = 1.5 : gWB_Initial_V_Offset = 210 : gPayChoice_H_Space = 17
        ChangeAllPrinterSettingsInRegistryToDefaultValuesFromGlobalVariables("zz")
        gMB_H_Align = 2.5
        ChangeAllPrinterSettingsInRegistryToDefaultValuesFromGlobalVariables("ZZ")

        gMB_H_Align = 0 : gWB_Initial_V_Offset = 0 : gPayChoice_H_Space = 0
        GetUserPrinterSettingsFromRegistry("Zz = A NEW STATE")
        Assert.Equal(2.5, gMB_H_Align)
        Assert.Equal(210.0, gWB_Initial_V_Offset)
        Assert.Equal(17.0, gPayChoice_H_Space)

        ' One section, each key once, and the other states untouched.
        Dim Lines = File.ReadAllLines(IniFile)
        Assert.Equal(1, Lines.Count(Function(l) l.Trim().ToUpper() = "[ZZ]"))
        Assert.Equal(1, Lines.Count(Function(l) l.StartsWith("MB_H_Align=2.5")))
        GetUserPrinterSettingsFromRegistry("MN = MINNESOTA")
        Assert.Equal(0.0, gMB_H_Align)
        Assert.Equal(200.0, gWB_Initial_V_Offset)
    End Sub

    <Fact>
    Public Sub AMissingFileIsCreatedWithTheSections()
        ProgramDriver.FreshInstall()
        File.Delete(IniFile)
        gSlipNumber_H_Align = 640 : gMB_No_V_Columns = 9
        ChangeAllPrinterSettingsInRegistryToDefaultValuesFromGlobalVariables("MN")

        gSlipNumber_H_Align = 0 : gMB_No_V_Columns = 0
        GetUserPrinterSettingsFromRegistry("MN = MINNESOTA")
        Assert.Equal(640.0, gSlipNumber_H_Align)
        Assert.Equal(9.0, gMB_No_V_Columns)
        ' A state with no section reads as empty: the defaults of a state never written fail to convert.
        Assert.Throws(Of InvalidCastException)(Sub() GetDefaultPrinterSettingsFromRegistry("MN"))
    End Sub

End Class
