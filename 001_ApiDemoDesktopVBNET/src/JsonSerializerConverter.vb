Imports Newtonsoft.Json

''' <summary>
''' Handles serialization of double, single and decimal values that are whole numbers, converting them to integers.
''' Values with a fractional part are written unchanged.
''' </summary>
Public Class JsonSerializerConverter
    Inherits JsonConverter

    Public Overrides Function CanConvert(objectType As Type) As Boolean
        ' Handle double, single and decimal values
        Return objectType = GetType(Double) OrElse
               objectType = GetType(Single) OrElse
               objectType = GetType(Decimal)
    End Function

    ''' <summary>
    ''' Any conversion that throws, such as infinity or a whole number beyond the Int64 range,
    ''' lands in the catch and the original value is written unchanged.
    ''' </summary>
    Public Overrides Sub WriteJson(writer As JsonWriter, value As Object, serializer As JsonSerializer)
        Try
            If TypeOf value Is Double Then
                Dim doubleValue As Double = CType(value, Double)
                ' If the double value is a whole number, write it as an Int64
                If doubleValue = Math.Floor(doubleValue) Then
                    writer.WriteValue(CType(doubleValue, Int64))
                Else
                    writer.WriteValue(doubleValue)
                End If
            ElseIf TypeOf value Is [Single] Then
                Dim singleValue As [Single] = CType(value, [Single])
                If singleValue = Math.Floor(singleValue) Then
                    writer.WriteValue(CType(singleValue, Int64))
                Else
                    writer.WriteValue(singleValue)
                End If
            ElseIf TypeOf value Is Decimal Then
                Dim decValue As Decimal = CType(value, Decimal)
                ' Write whole decimal values as Int64, keep others as is
                If decValue = Math.Floor(decValue) Then
                    writer.WriteValue(Convert.ToInt64(decValue))
                Else
                    writer.WriteValue(decValue)
                End If
            Else
                writer.WriteValue(value)
            End If
        Catch ex As Exception
            writer.WriteValue(value)
        End Try
    End Sub

    Public Overrides Function ReadJson(reader As JsonReader, objectType As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Return serializer.Deserialize(reader, objectType)
    End Function
End Class
