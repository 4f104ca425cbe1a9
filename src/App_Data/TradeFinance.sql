CREATE TABLE IF NOT EXISTS LCApplication (Id serial PRIMARY KEY, Applicant text NOT NULL, Currency char(3) NOT NULL, Amount numeric(18,2) NOT NULL, Status int NOT NULL, IsImport boolean NOT NULL);
CREATE TABLE IF NOT EXISTS SGApplication (Id serial PRIMARY KEY, Applicant text NOT NULL, Currency char(3) NOT NULL, Amount numeric(18,2) NOT NULL, Status int NOT NULL);
CREATE TABLE IF NOT EXISTS BGApplication (Id serial PRIMARY KEY, Applicant text NOT NULL, Currency char(3) NOT NULL, Amount numeric(18,2) NOT NULL, Status int NOT NULL);
