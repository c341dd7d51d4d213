''' <summary>
''' Writes two words to channel 3 of a loaded device, then reads them back in order with their time
''' tags until the channel reports no data. It then looks up the latest word with label &amp;H78 and
''' closes the device.
''' </summary>
Public Class ApiTests
    <Fact>
    Public Sub WordsPutOnAChannelComeBackInOrderWithTimeTagsAndTheLatestIsFoundByLabel()
        Dim data As Integer
        Dim first As New api.AR_TIMETAG_TYPE()
        Dim second As New api.AR_TIMETAG_TYPE()
        Dim latestData As Integer
        Dim latestTimeTag As Long

        Assert.Equal(CShort(api.ARS_NORMAL), api.ar_loadslv(0, 0, 0, 0))
        Assert.Equal(CShort(api.ARS_NORMAL), api.ar_putword(0, 3, &H12345678))
        Assert.Equal(CShort(api.ARS_NORMAL), api.ar_putword(0, 3, &H2A5))

        Assert.Equal(CShort(api.ARS_GOTDATA), api.ar_getnext_xt(0, 3, data, first))
        Assert.Equal(&H12345678, data)
        Assert.Equal(CLng(api.AR_TIMETAG_INT_USEC_64BIT), first.timeTagFormat)
        Assert.Equal(0L, first.referenceTimeTag)
        Assert.Equal(CShort(api.ARS_GOTDATA), api.ar_getnext_xt(0, 3, data, second))
        Assert.Equal(&H2A5, data)
        Assert.True(second.timeTag >= first.timeTag)
        ' Both words have already been read, so a third read must report no data.
        Assert.Equal(CShort(api.ARS_NODATA), api.ar_getnext_xt(0, 3, data, second))

        ' &H78 is the low byte of &H12345678, while &H2A5 ends in &HA5, so the test expects the
        ' first word and its time tag.
        Assert.Equal(api.ARS_GOTDATA, api.ar_get_latest_t(0, 3, &H78, latestData, latestTimeTag))
        Assert.Equal(&H12345678, latestData)
        Assert.Equal(first.timeTag, latestTimeTag)
        Assert.Equal(CShort(api.ARS_NORMAL), api.ar_close(0))
    End Sub
End Class
