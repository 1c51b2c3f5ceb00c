<%@ Page %>
<!DOCTYPE html>
<html><body><a href="error/edithalicense.aspx">High Availability License</a></body></html>
