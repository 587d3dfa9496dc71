Partial Class DS_Auxiliar
End Class
