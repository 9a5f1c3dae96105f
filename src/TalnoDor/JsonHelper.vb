Imports System.Runtime.Serialization.Json
Imports System.IO
Imports System.Text

Public NotInheritable Class JsonHelper

    Public Shared Function Serialize(Of T)(ByVal DataItem As T) As String

        Dim DCJS As New DataContractJsonSerializer(GetType(T))
        Dim memoryStream As New MemoryStream
        DCJS.WriteObject(memoryStream, DataItem)
        Dim data As String = Encoding.UTF8.GetString(memoryStream.ToArray)
        memoryStream.Close()

        Return data

    End Function

    Public Shared Function Deserialize(Of T)(ByVal JSON As String) As T

        Dim DCJS As New DataContractJsonSerializer(GetType(T))
        Dim memoryStream As New MemoryStream(Encoding.UTF8.GetBytes(JSON))
        Return DirectCast(DCJS.ReadObject(memoryStream), T)


    End Function


End Class
