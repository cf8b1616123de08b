Imports System.Management

Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListInit()
    End Sub

    Private Sub ListInit()
        Dim part2Letter As New Dictionary(Of String, String)
        Dim letterFont As Font
        Dim partition As ListViewItem
        Dim partInfo As ManagementObject

        Dim queryPart As New ManagementClass("Win32_DiskPartition") 'Creates a variable to retrieve partitions from the system
        letterFont = New Font("Wingdings", 12)

        Dim queryPart2Letter As New ManagementClass("Win32_LogicalDiskToPartition") 'Creates a variable to retrieve drive letter associations from the system
        For Each partInfo In queryPart2Letter.GetInstances()
            ' Keys must be unique; Add throws if two associations name the same partition.
            part2Letter.Add(StripPartInfo(partInfo.GetPropertyValue("Antecedent")), StripLetter(partInfo.GetPropertyValue("Dependent")))
        Next partInfo

        Dim x As Integer = 0
        For Each partInfo In queryPart.GetInstances() 'Iterate partitions in query result
            ' Must yield the same text as StripPartInfo so the lookup below finds the drive
            ' letter.
            Dim partnum As String = StripDeviceID(partInfo.GetPropertyValue("DeviceID")) 'Retrieve partion number and offset
            Dim offset As Long = partInfo.GetPropertyValue("StartingOffset")

            partition = partlist.Items.Add(partnum) 'Add partition information to partition list
            If part2Letter.ContainsKey(partnum) Then
                partition.SubItems.Add(part2Letter.Item(partnum))
            Else
                ' The empty cell keeps the offset at column index 2.
                partition.SubItems.Add("")
            End If
            partition.SubItems.Add(offset)

            Dim blocksize As Long = 2 ^ 10
            ' Eleven passes, doubling from 1 KB to 1 MB, fill the eleven aligned columns in the
            ' designer's order; changing either count shifts the ticks.
            For x = 1 To 11
                Dim alignStatus As String
                ' Aligned when the quotient has no fractional part. For offset 3072, the 1 KB test
                ' gives 3 (tick) and the 2 KB test gives 1.5 (cross).
                If (offset / blocksize = Int(offset / blocksize)) Then
                    alignStatus = "1"
                Else
                    alignStatus = "0"
                End If
                partition.SubItems.Add(alignStatus)
                blocksize = blocksize * 2
            Next x
        Next partInfo
    End Sub

    Private Function StripPartInfo(ByVal s As String)
        'attempts to shorten the device id name so that it looks like regular partition information eg: 1:2
        Dim quotePos As Integer = s.IndexOf("""")
        Dim partdevice As String = s.Substring(quotePos, s.Length - quotePos)
        partdevice = partdevice.Substring(1, partdevice.Length - 2)

        Dim parts As String()
        parts = Split(partdevice, ",")

        Dim diskText As String = parts(0)
        Dim partText As String = parts(1)

        Dim diskHash As Integer = diskText.IndexOf("#")
        Dim partHash As Integer = partText.IndexOf("#")

        partdevice = diskText.Substring(diskHash + 1, diskText.Length - diskHash - 1) + ":" + partText.Substring(partHash + 1, partText.Length - partHash - 1)
        Return partdevice
    End Function

    ''' <summary>
    ''' Turns "Disk #0, Partition #1" into "0:1"; input without a comma fails on parts(1).
    ''' </summary>
    Private Function StripDeviceID(ByVal s As String)
        'attempts to shorten the device id name so that it looks like regular partition information eg: 1:2
        Dim parts As String()
        parts = Split(s, ",")

        Dim diskText As String = parts(0)
        Dim partText As String = parts(1)

        Dim diskHash As Integer = diskText.IndexOf("#")
        Dim partHash As Integer = partText.IndexOf("#")

        Dim partdevice As String = diskText.Substring(diskHash + 1, diskText.Length - diskHash - 1) + ":" + partText.Substring(partHash + 1, partText.Length - partHash - 1)
        Return partdevice
    End Function

    Private Function StripLetter(ByVal s As String)
        'attempts to shorten the device id name so that it looks like the drive letter associated with that partition eg C:
        Dim quotePos As Integer = s.IndexOf("""")
        Dim partdevice As String = s.Substring(quotePos, s.Length - quotePos)
        partdevice = partdevice.Substring(1, partdevice.Length - 2)

        Return partdevice
    End Function
    
    Private Sub partlist_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles partlist.DrawItem

    End Sub

    Private Sub partlist_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles partlist.DrawColumnHeader

        ' OwnerDraw is on, so headers must opt back into default drawing.
        e.DrawDefault = True

    End Sub

    Private Sub partlist_DrawSubItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles partlist.DrawSubItem
        Dim centerText As New StringFormat
        centerText.Alignment = StringAlignment.Center
        centerText.LineAlignment = StringAlignment.Center

        Dim wingdings As Font 'Creates font Wingdings to use in draw subitem
        wingdings = New Font("Wingdings", 16)

        ' Only columns after the offset hold "1"/"0" alignment flags; the first three use default
        ' drawing.
        If e.ColumnIndex > 2 Then
            If (e.ItemState And ListViewItemStates.Selected) <> 0 Then
                ' Draw the background for a selected item.
                e.SubItem.BackColor = SystemColors.Highlight
                e.DrawBackground()

            End If

            ' "1" draws the green Wingdings glyph, anything else the red one.
            If e.SubItem.Text = "1" Then
                e.Graphics.DrawString("ü", wingdings, Brushes.Green, e.Bounds, centerText)
            Else
                e.Graphics.DrawString("û", wingdings, Brushes.Red, e.Bounds, centerText)
            End If
        Else
            e.DrawDefault = True
        End If
        wingdings.Dispose()
        centerText.Dispose()

    End Sub

    
End Class
