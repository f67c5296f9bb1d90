Imports System.Collections.Generic
Imports RENVEDOR.Common
Imports RENVEDOR.Common.RENVEDORDefine
Imports Xunit

''' <summary>The item catalogue and the message texts of RENVEDOR.Common.</summary>
<Collection("Catalogue")>
Public Class CommonTests

    <Fact>
    Public Sub LoadRegistersEachRecord()
        RENVEDORCommon.Load()
        Try
            Dim price As ItemRecord = RENVEDORCommon.GetItemRecord(ItemIds.Price)
            Assert.Equal(DataTypes.String, price.DataType)
            Assert.Equal(20, price.Size)
            Assert.Equal(NoCharacterTypes.Owner, price.NoCharacterType)
            Assert.Equal(DataTypes.StringX, RENVEDORCommon.GetItemRecord(ItemIds.MadeBy).DataType)
            Assert.Equal(3000, RENVEDORCommon.GetItemRecord(ItemIds.ChangeableAbilities).Size)
            ' A stored Short resolves through the alias.
            Assert.Equal(price, RENVEDORCommon.GetItemRecord(CType(10S, ItemIds)))
        Finally
            RENVEDORCommon.Unload()
        End Try
    End Sub

    <Fact>
    Public Sub LookupErrorPaths()
        Assert.Equal(New ItemRecord(), RENVEDORCommon.GetItemRecord(ItemIds.None))
        RENVEDORCommon.Load()
        Assert.Throws(Of KeyNotFoundException)(Function() RENVEDORCommon.GetItemRecord(CType(58S, ItemIds)))
        RENVEDORCommon.Unload()
        Assert.Throws(Of NullReferenceException)(Function() RENVEDORCommon.GetItemRecord(ItemIds.Price))
        Assert.Throws(Of NullReferenceException)(Sub() RENVEDORCommon.Unload())
    End Sub

    <Fact>
    Public Sub MessageTextsComeFromTheResource()
        Assert.Equal("異常終了しました。", RENVEDORDefine.MESSAGE_ABNORMALEND_JPN)
        Assert.Equal("しばらくお待ちください", RENVEDORDefine.RESOURCE_WAIT_JPN)
        Assert.False(String.IsNullOrEmpty(RENVEDORDefine.MESSAGE_OSOLD_JPN))
    End Sub

    <Fact>
    Public Sub EachTextIdHasItsOwnText()
        Assert.Equal("End date time", RENVEDOR.DirectServerSetup.Localizer.GetResource(LangResourceIds.EndDateTime))
        Assert.Equal("The", RENVEDOR.DirectServerSetup.Localizer.GetResource(LangResourceIds.The))
    End Sub

End Class
