<%@ Page %>
<!DOCTYPE html>
<html><body><p>Only a security administrator with the right role can open that page.</p></body></html>
