''' <summary>
''' The jobs that need no member site, run as a user runs them: the form is created and shown as the
''' program does, its fields are filled, its buttons pressed and its controls read.
''' </summary>
Public Class FormTests
    Implements IDisposable

    Private ReadOnly m_oForm As New xfrmMain

    Public Sub New()
        ' A refused local address, so that the form's Load calls no outside host.
        m_oForm.xtxtURL.Text = "http://127.0.0.1:1/"
        m_oForm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_oForm.Dispose()
    End Sub

    Private Function GetAdIds(ByVal i_sStart As String, ByVal i_sPlus As String, ByVal i_sNumber As String) As Integer()
        m_oForm.xtxtAdIdStart.Text = i_sStart
        m_oForm.xtxtAdIdPlus.Text = i_sPlus
        m_oForm.xtxtNumberOfAds.Text = i_sNumber
        m_oForm.xbtGetAdIds.PerformClick()
        Return m_oForm.xlbxAdIDs.Items.Cast(Of Integer).ToArray()
    End Function

    <Fact>
    Public Sub GetAdIdsFromRange()
        Assert.Equal({100, 101, 102}, GetAdIds("100", "3", "3"))
        Assert.Equal("3", m_oForm.xtxtValidAdLinks.Text)

        Dim _aiIDs = GetAdIds("100", "10", "5")
        Assert.Equal(5, _aiIDs.Distinct().Count())
        Assert.All(_aiIDs, Sub(i) Assert.InRange(i, 100, 110))

        Assert.Equal({100, 101, 102, 103}, GetAdIds("100", "4", "9"))
        Assert.Equal("4", m_oForm.xtxtNumberOfAds.Text)
    End Sub

    <Fact>
    Public Sub ImportSkipsLinesThatAreNoNumber()
        m_oForm.xbtImport.PerformClick()
        m_oForm.xtxtImportExport.Text = String.Join(Environment.NewLine, "5", "abc", "7")
        m_oForm.xbtDoImport.PerformClick()
        Assert.Equal({5, 7}, m_oForm.xlbxAdIDs.Items.Cast(Of Integer))
        Assert.Equal("2", m_oForm.xtxtValidAdLinks.Text)
    End Sub

    <Fact>
    Public Sub ExportWritesOneIdALine()
        GetAdIds("100", "3", "3")
        m_oForm.xbtExport.PerformClick()
        Assert.Equal(String.Join(Environment.NewLine, "100", "101", "102", ""), m_oForm.xtxtImportExport.Text)
    End Sub

    <Fact>
    Public Sub CancelStopsGetAdIds()
        AddHandler m_oForm.xtxtValidAdLinks.TextChanged,
            Sub()
                If m_oForm.xlbxAdIDs.Items.Count = 3 Then m_oForm.xbtCancel.PerformClick()
            End Sub
        Assert.Equal(3, GetAdIds("1", "1000", "1000").Length)
    End Sub

    <Fact>
    Public Sub ExitClosesTheForm()
        m_oForm.xbtExit.PerformClick()
        Assert.True(m_oForm.IsDisposed)
    End Sub

End Class
