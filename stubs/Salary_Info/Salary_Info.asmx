<%@ WebService Language="VB" Class="Salary_Info" %>
<%-- Stand-in for the salary web service (not to be had); its class is built into bin/Salary_Info.dll. --%>
