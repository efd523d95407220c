Friend Class AboutBox1
End Class
