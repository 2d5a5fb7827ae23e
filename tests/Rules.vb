''' <summary>
''' Rules in the program's shared modules that several jobs rest on.
''' </summary>
<Collection("UI")>
Public Class Rules

    ''' <summary>The buffer-read quantity and the analog output voltage are refused when this says no.</summary>
    <Fact>
    Public Sub Verify_Data_Type_rejects_text_that_does_not_fit_the_type()
        Assert.True(Class1.Verify_Data_Type("100", "UINT16"))
        Assert.False(Class1.Verify_Data_Type("70000", "UINT16"))
        Assert.False(Class1.Verify_Data_Type("-1", "UINT16"))
        Assert.False(Class1.Verify_Data_Type("abc", "SINGLE"))
        Assert.True(Class1.Verify_Data_Type("2.5", "SINGLE"))
        Assert.False(Class1.Verify_Data_Type("40000", "INT16"))
    End Sub

End Class
