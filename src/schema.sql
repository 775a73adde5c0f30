-- The tables that the classes in src/Classes read and write.
CREATE TABLE IF NOT EXISTS systemsettings (cssstyling text);
CREATE TABLE IF NOT EXISTS admintreeviewstatus (userid text NOT NULL, node integer NOT NULL, expanded boolean NOT NULL, PRIMARY KEY (userid, node));
CREATE TABLE IF NOT EXISTS sessionrecordings (id serial PRIMARY KEY, userid text NOT NULL, inprogress boolean NOT NULL DEFAULT true, endtime timestamp);
CREATE TABLE IF NOT EXISTS licensekeys (module text PRIMARY KEY, licensekey text NOT NULL);
CREATE TABLE IF NOT EXISTS pr_auditing (id serial PRIMARY KEY);
