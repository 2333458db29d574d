Imports System.Data
Imports System.IO


''' <summary>
''' Stores settings in a DataSet saved as XML together with its schema. Each category is a table
''' holding one row, and each field is a column of that row. The constructor creates the file if it
''' is absent and loads it. Every write or delete saves the whole DataSet back to disk.
''' </summary>
Public Class modXMLManager
    Dim DS As New DataSet ' initialize dataset object
    Dim mXmlFile As String

    Public Function GetSettings(ByVal Category As String, ByVal Field As String, ByVal DefaultValue As Object, ByVal xDataType As Type) As _
    Object ' function that reads the settings

        ' A missing category or field is first stored with the default value, so the read below
        ' finds it.
        If Not DS.Tables.Contains(Category) Then
            WriteSettings(Category, Field, DefaultValue, xDataType)
        End If

        If Not DS.Tables(Category).Columns.Contains(Field) Then
            WriteSettings(Category, Field, DefaultValue, xDataType)
        End If

        GetSettings = DS.Tables(Category).Rows(0).Item(Field)

    End Function ' end function

    Public Function DeleteSettings(ByVal Category As String, ByVal Field As String) As _
    Boolean ' function that deletes the field specified

        If Not DS.Tables.Contains(Category) Then
            Exit Function
        End If

        If Not DS.Tables(Category).Columns.Contains(Field) Then
            Exit Function
        Else
            DS.Tables(Category).Columns.Remove(Field)
            DS.WriteXml(mXmlFile, XmlWriteMode.WriteSchema)
            DeleteSettings = True
        End If

    End Function ' end function

    Public Function WriteSettings(ByVal Category As String, ByVal Field As String, ByVal Value As Object, ByVal xDataType As Type) As _
    Boolean ' function that writes the new settings

        If Not DS.Tables.Contains(Category) Then
            DS.Tables.Add(Category)
        End If

        If Not DS.Tables(Category).Columns.Contains(Field) Then
            DS.Tables(Category).Columns.Add(Field, xDataType)
        End If

        ' The first write to a category creates its only row; later writes change row 0 in place.
        If DS.Tables(Category).Rows.Count = 0 Then
            Dim dr As DataRow
            dr = DS.Tables(Category).NewRow()
            dr.BeginEdit()
            dr.Item(Field) = Value
            dr.EndEdit()
            DS.Tables(Category).Rows.Add(dr)
        Else
            DS.Tables(Category).Rows(0).Item(Field) = Value
        End If


        DS.WriteXml(mXmlFile, XmlWriteMode.WriteSchema)
        WriteSettings = True

    End Function ' end function


    Sub New(ByVal XmlFile As String) ' initialize object's method - create a file if not exists, initialize all the values
        ' Dir returns an empty string when the file is absent, so an empty DataSet is written
        ' first to give ReadXml a file to load.
        If Dir(XmlFile) = "" Then
            DS.WriteXml(XmlFile, XmlWriteMode.WriteSchema)
        End If

        mXmlFile = XmlFile

        DS.ReadXml(XmlFile, XmlReadMode.ReadSchema)

    End Sub

End Class
