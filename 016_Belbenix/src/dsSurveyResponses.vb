Partial Class dsSurveyResponses
End Class
