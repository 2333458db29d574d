''' <summary>
''' Works out how many days the stored activation key has left: it decrypts the Key setting in
''' SIKey.xml into a date and returns the days until that date, or -1 when this fails or the date
''' has passed.
''' </summary>
Module modActivation
    Public DownloadKeyError As Boolean

    Public Function KeyValidFor() As Integer
        Try
            Dim rez As Date
            Dim XMLManager As New modXMLManager("SIKey.xml")
            Dim provider As New System.Globalization.CultureInfo("hr-HR")
            If IsNothing(DecryptTripleDES(XMLManager.GetSettings("Program", "Key", "", GetType(String)), CheckPassString)) Then Return -1
            rez = Date.Parse(DecryptTripleDES(XMLManager.GetSettings("Program", "Key", "", GetType(String)), CheckPassString), provider)
            If Not IsDate(rez) Then Return -1
            Dim endDate As Date = rez
            ' For example, an end date two days ahead gives 2, while today's date gives 0 and so
            ' returns -1.
            If DateDiff(DateInterval.Day, Now(), endDate) <= 0 Then Return -1
            Return CInt(DateDiff(DateInterval.Day, Now(), endDate))

        Catch ex As Xml.XmlException
            If ex.Message = "Root element is missing." Then
                Return -1
            End If
        Catch ex As Exception
            cMsgBox(ex.Message + vbNewLine + ex.StackTrace)
            Return -1
        End Try
    End Function

End Module
