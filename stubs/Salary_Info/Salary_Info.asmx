<%@ WebService Language="VB" Class="Salary_Info" %>
