' On load, the dialog builds a block of fixed header text followed by product, version, machine,
' network, operating system and memory details. It puts that block in the text box and shows the
' version again as the header's extra text. Pressing any key or clicking the header button closes
' it.
Imports ComponentFactory.Krypton.Toolkit
Imports System.Text
Imports [LIB]

Public NotInheritable Class infoDialog

    Private Sub infoDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sb As New StringBuilder
        sb.AppendLine(" SPC Technology ")
        sb.AppendLine(" Copyright ® 2008. Registered No 1960/2008/QTG. Copyright Office of Vietnam")
        sb.AppendLine(" http://www.cov.gov.vn/search/ImgData/IMGFILM/2008/2008_1960_2008_QTG.JPG")
        sb.AppendLine("----------------------------------------------------")
        sb.AppendLine("100 Example Street, Example City")
        sb.AppendLine("http://www.vendor.example")
        sb.AppendLine("contact@vendor.example")
        ' Each label goes through SatProxy.Resstr before formatting, so the returned text needs
        ' its {0} placeholders intact. A malformed placeholder makes AppendFormat throw, and a
        ' missing one drops the value.
        sb.AppendFormat(SatProxy.Resstr("Product: {0}"), My.Application.Info.ProductName)
        ' AppendFormat adds no line break, so each labelled line needs its own AppendLine.
        sb.AppendLine()
        sb.AppendFormat(SatProxy.Resstr("Version:  {0}"), My.Application.Info.Version.ToString)
        sb.AppendLine()
        sb.AppendFormat(SatProxy.Resstr("Computer Name:  {0}"), My.Computer.Name)
        sb.AppendLine()
        sb.AppendFormat(SatProxy.Resstr("Network is Available:  {0}"), My.Computer.Network.IsAvailable)
        sb.AppendLine()
        sb.AppendFormat(SatProxy.Resstr("Operating System:  {0}, {1}, {2}"), My.Computer.Info.OSFullName, My.Computer.Info.OSPlatform, My.Computer.Info.OSVersion)
        sb.AppendLine()
        ' The memory values are byte counts, and #,##0 groups thousands with the current culture's
        ' separator. For example, 8589934592 shows as 8,589,934,592.
        sb.AppendFormat(SatProxy.Resstr("Available Memory/Total Physical Memory:  {0:#,##0}/{1:#,##0}"), My.Computer.Info.AvailablePhysicalMemory, My.Computer.Info.TotalPhysicalMemory)
        sb.AppendLine()
        sb.AppendFormat(SatProxy.Resstr("Available Virtual Memory/Total Virtual Memory:  {0:#,##0}/{1:#,##0}"), My.Computer.Info.AvailableVirtualMemory, My.Computer.Info.TotalVirtualMemory)
        sb.AppendLine()
        Me.txtEnviromentInfo.Text = sb.ToString
        Me.lbHeader.Values.ExtraText = My.Application.Info.Version.ToString

    End Sub

    ''' <summary>
    ''' Any key closes the dialog, not only Escape or Enter.
    ''' </summary>
    Private Sub infoDialog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Me.Close()
    End Sub

    Private Sub ButtonSpecAny1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSpecAny1.Click
        Me.Close()
    End Sub
End Class
