-- APLICACIONES database that the task pane's update check reads (Version of the add-in by its ID).
CREATE TABLE "APLICACIONES" ("ID" text PRIMARY KEY, "Version" integer NOT NULL);
