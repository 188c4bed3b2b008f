' Builds machine-bound serials from the hardware addresses of the network adapters found through
' WMI, and checks a license key against them. GetSerial reads the MACAddress of each adapter that
' has one and passes each through mapMac, which turns it into a serial of letters and digits.
' CheckKey asks GetSerial for the current serials, regenerates a key from each one with
' KeyGenerator, and accepts the key if any of them matches.
Imports System.Management

Class SecurityManager

    ''' <summary>
    ''' No return type is declared, so the result comes back as Object. It holds an ArrayList of
    ''' mapped serials, one per adapter, and is empty when no adapter reports an address.
    ''' </summary>
    Public Function GetSerial()
        Dim MAC_ADDR As String = "00:00:00:00:00:00"


        Dim list As New ArrayList()


        Dim MOC As ManagementObject
        Dim moM As ManagementObjectSearcher = New ManagementObjectSearcher("Select * From Win32_NetworkAdapter")
        Dim col As ManagementObjectCollection = moM.Get()


        For Each MOC In col


            ' Adapters that report no hardware address are skipped.
            If MOC.Item("MACAddress") IsNot Nothing Then

                MAC_ADDR = MOC.Item("MACAddress").ToString()

                list.Add(MAC_ADDR)
            End If


        Next

        moM.Dispose()

        moM = Nothing
        MOC = Nothing


        Dim KeyListArray As New ArrayList

        For Each i In list

            KeyListArray.Add(mapMac(CStr(i)))


        Next


        Return KeyListArray

    End Function

    ''' <summary>
    ''' Each character of mac that appears in mapper picks, by its position there, a character from
    ''' the current matrix row, and then the row moves on. Other characters, such as colons and
    ''' lowercase letters, are dropped and do not advance the row.
    ''' </summary>
    Private Function mapMac(ByVal mac As String) As String

        Dim mapper As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Dim row1 As String = "CPS1GELFD247NO83"
        Dim row2 As String = "GCTQ0KM39ISUV72J"
        Dim row3 As String = "0DYERFISW3HBO9JQ"
        Dim row4 As String = "NLAB2YXV561DC9IJ"
        Dim row5 As String = "H6T0GCK7VDR3U5X1"
        Dim row6 As String = "V0LXY34M5KG6W8EU"
        Dim row7 As String = "AX12Y3LDNJ5T6C4O"
        Dim row8 As String = "9712XNQ3PYJM0VCO"
        Dim row9 As String = "UGE0A68IM7PS23LO"
        Dim row10 As String = "TIO8J2S9XV70RHUK"
        Dim row11 As String = "0ROF7V9GJSD5MUAQ"
        Dim row12 As String = "KU4MFABXT2LQS0RG"

        Dim result As String = ""
        Dim theMatrix() As String = {row1, row2, row3, row4, row5, row6, row7, row8, row9, row10, row11, row12}

        Dim i As Object
        Dim row As Integer = 0

        For i = 0 To mac.Length - 1

            Dim ch As Char = mac(i)
            Dim index As Integer = mapper.IndexOf(ch)
            ' Twelve rows of sixteen characters allow twelve mapped characters with indexes 0 to
            ' 15. A colon-separated address has exactly twelve uppercase hex digits, so "A" (index
            ' 10) takes character 10 of its row.
            If index <> -1 Then

                Dim rowstring As String = theMatrix(row)
                result &= rowstring(index)

                row += 1
            End If
        Next

        Return result
    End Function


    Public Function CheckKey(ByVal key As String) As Boolean

        ' With no adapters the loop never runs and the key is rejected.
        For Each k As String In GetSerial()

            Dim bhk = New KeyGenerator()
            Dim test As String = ""

            test = bhk.GenerateKey(k)
            If test = key Then

                Return True

            End If


        Next


        Return False
    End Function



End Class
