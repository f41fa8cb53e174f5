Partial Class TaskDataSet
End Class
