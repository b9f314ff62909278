-- The study-centre help of the registration screens (studycentres: the centre's name, its code in
-- column 1), through the typed DataSet's studycentresQ, as programsQ and testcentresQ are.
CREATE OR REPLACE VIEW studycentresQ AS
  SELECT studycentrename AS StudyCentreName, studycentrecode AS StudyCentreCode FROM studycentres;
