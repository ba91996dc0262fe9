-- Sample row for the update-check test: the add-in's ID and the version on the server.
TRUNCATE APLICACIONES;
