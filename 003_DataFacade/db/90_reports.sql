-- The report procedures: the data that Generate Report and Export Summary merge into the report templates.
-- A procedure whose callers merge several tables (WordMerge.MultiTableMerge) returns one cursor per table; the
-- others return one table. Columns are named as the templates' merge fields. Procedures over the elements'
-- tables are plpgsql, so that they are checked when called, after every file is loaded.

-- The note of one element of a model ('' when there is none).
CREATE FUNCTION ReportNote("ModelID" uuid, "Element" text) RETURNS text LANGUAGE sql STABLE AS $$
	SELECT COALESCE((SELECT n."Note" FROM "Note" n WHERE n."ModelID" = $1 AND n."Element" = $2), '')
$$;

-- ProjectReport_S: the model's row for the cover and the main document: project information, the notes of every
-- element, and "ModelVersion", left empty for the program to fill.
CREATE FUNCTION ProjectReport_S("ModelID" uuid) RETURNS TABLE ("ModelID" uuid, "ModelName" varchar, "CreatedBy" varchar,
	"DescriptionNotes" text, "BoundaryType" varchar, "CalculationType" varchar, "GwpMethane" numeric, "GwpNitrous" numeric,
	"WoodPercentage" smallint, "ReportDate" text, "ModelVersion" text, "LandBasedCarbonNotes" text, "InProductsNotes" text,
	"ManufacturingNotes" text, "FiberNotes" text, "OtherNotes" text, "ElectricityNotes" text, "TransportationNotes" text,
	"ProductUseNotes" text, "EndOfLifeNotes" text, "AvoidedNotes" text, "UncertaintyNotes" text, "SummaryNotes" text)
	LANGUAGE sql AS $$
	SELECT m."ModelID", m."ModelName", m."CreatedBy", m."DescriptionNotes", COALESCE(b."Description", ''),
		COALESCE(k."Description", ''), m."GwpMethane", m."GwpNitrous", m."WoodPercentage", to_char(now(), 'YYYY-MM-DD'), '',
		ReportNote($1, 'LandBasedCarbon'), ReportNote($1, 'InProducts'), ReportNote($1, 'Manufacturing'),
		ReportNote($1, 'Fiber'), ReportNote($1, 'Other'), ReportNote($1, 'Electricity'), ReportNote($1, 'Transportation'),
		ReportNote($1, 'ProductUse'), ReportNote($1, 'EndOfLife'), ReportNote($1, 'Avoided'), ReportNote($1, 'Uncertainty'),
		ReportNote($1, 'Summary')
	FROM "Model" m
		LEFT JOIN "Lookup" b ON b."LookupID" = m."BoundaryType"
		LEFT JOIN "Lookup" k ON k."LookupID" = m."CalculationType"
	WHERE m."ModelID" = $1
$$;

-- ProjectReport_CarbonInProductsParameters_S: the model's products with their parameters and the carbon they store
-- (one table, one row per product).
CREATE FUNCTION ProjectReport_CarbonInProductsParameters_S("ModelID" uuid) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	c refcursor := 'products';
BEGIN
	OPEN c FOR SELECT d."Description", concat_ws(' / ', d."Type", d."ProductTypeDescription") AS "ProductType",
			d."GeneralQuantity", d."GeneralBiomassCarbon", d."HalfLifeInUse", d."FractionBurned", d."FractionRecycled",
			d."FractionLandfilled", COALESCE(l."Description", '') AS "LandfillType", d."PermanentlySequestered",
			d."ManufacturedQuantity", d."ManufacturedBiomassCarbon", d."FractionNotLandfilled",
			COALESCE(ml."Description", '') AS "MillLandfillType", round(d."CarbonInProduct", 2) AS "CarbonInProduct",
			round(d."BiomassCoEqGate", 2) AS "BiomassCoEqGate", round(d."BiomassCoEq", 2) AS "BiomassCoEq",
			round(d."LandfilledCarbonCO2eq", 2) AS "LandfilledCarbonCO2eq", round(d."MfgWasteCO2eq", 2) AS "MfgWasteCO2eq",
			round(d."BiomassCoEq" + d."LandfilledCarbonCO2eq" + d."MfgWasteCO2eq", 2) AS "TotalCO2Eq"
		FROM "CarbonInProductCalc" d
			LEFT JOIN "LandFillType" l ON l."LandFillTypeID" = d."TypeOfLandfill"
			LEFT JOIN "LandFillType" ml ON ml."LandFillTypeID" = d."TypeOfMillLandfill"
		WHERE d."ModelID" = ProjectReport_CarbonInProductsParameters_S."ModelID"
		ORDER BY d."CreatedDate";
	RETURN NEXT c;
END $$;

-- ProjectReport_CarbonInProductsChemicals: the non-fiber inputs of each product (one table per product with a
-- quantity): the factor used (kg CO2 eq./tonne), the grade's default, the total (tonnes CO2 eq./yr) and, one row
-- each, the chemicals of its calculator (one row when it has none). UserEnteredTotal and UserEnteredPerUnit are
-- left empty for the program to fill.
CREATE FUNCTION ProjectReport_CarbonInProductsChemicals("ModelID" uuid) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	id uuid;
	c refcursor;
	n int := 0;
BEGIN
	FOR id IN SELECT p."CarbonInProductDetailID" FROM NonFiberInputsToManufacturing($1) p WHERE p."Quantity" <> 0 LOOP
		n := n + 1;
		c := 'chemicals_' || n;
		OPEN c FOR SELECT p."CarbonInProductDetailID", p."Description", p."Quantity", COALESCE(p."DefaultFactor", 0) AS "DefaultFactor",
				COALESCE(p."RoundedResults", 0) AS "RoundedResults", p."UseCalculator", COALESCE(p."Total", 0) AS "Total",
				NULL::numeric AS "UserEnteredTotal", NULL::numeric AS "UserEnteredPerUnit",
				COALESCE(ch."ChemicalName", '') AS "ChemicalName", COALESCE(ch."Units", '') AS "Units",
				COALESCE(ch."Quantity", 0) AS "ChemicalQuantity", COALESCE(ch."EmissionFactor", 0) AS "ChemicalFactor",
				COALESCE(l."EmissionFactor", 0) AS "DefaultChemicalFactor"
			FROM NonFiberInputsToManufacturing($1) p
				LEFT JOIN "CarbonInProductChemical" ch ON ch."CarbonInProductID" = p."CarbonInProductDetailID"
				LEFT JOIN "ChemicalLookup" l ON l."ChemicalLookupID" = ch."ChemicalLookupID"
			WHERE p."CarbonInProductDetailID" = id
			ORDER BY ch."CreatedDate";
		RETURN NEXT c;
	END LOOP;
END $$;

-- ProjectReport_Manufacturing_S: one table per combustion source, one row per fuel of its calculator (one row
-- when it has none). Quantities in GJ/yr, factors in kg/GJ, emissions in tonnes CO2 eq./yr.
CREATE FUNCTION ProjectReport_Manufacturing_S("ModelID" uuid) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	id uuid;
	c refcursor;
	n int := 0;
BEGIN
	FOR id IN SELECT e."EmissionID" FROM Emission_S_List($1) e LOOP
		n := n + 1;
		c := 'manufacturing_' || n;
		OPEN c FOR SELECT e."SourceName", e."EmissionType", COALESCE(e."SumFuelsBurned", 0) AS "SumFuelsBurned",
				e."SumCO2Eq" AS "SourceCO2Eq", e."BiomassCO2eq" AS "SourceBiomassCO2Eq", COALESCE(f."FuelName", '') AS "FuelName",
				f."Quantity", f."CO2Emission", f."CH4Emission", f."N2OEmission", f."CO2Eq" AS "FuelCO2Eq",
				f."BiomassCO2eq" AS "FuelBiomassCO2Eq"
			FROM Emission_S(id) e LEFT JOIN EmissionFuel_S_List(id) f ON true;
		RETURN NEXT c;
	END LOOP;
END $$;

-- ProjectReport_LandBasedCarbon_S: the model's land-use areas (one table, one row per area).
CREATE FUNCTION ProjectReport_LandBasedCarbon_S("ModelID" uuid) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	c refcursor := 'areas';
BEGIN
	OPEN c FOR SELECT p."ProjectName", COALESCE(p."ProjectType", '') AS "ProjectType", COALESCE(p."LandUseType", '') AS "LandUseType",
			COALESCE(p."Domain", '') AS "Domain", COALESCE(p."LandType", '') AS "LandType", p."Area", p."ProjectLife",
			p."NonSoilCarbon"
		FROM LandUseProject_S($1, NULL) p;
	RETURN NEXT c;
END $$;

-- ProjectReport_LandBasedCarbonCaluculations_S: one table per land-use area: its carbon pools (tonnes C/ha) that
-- have a value, then the bases the user noted for its values.
CREATE FUNCTION ProjectReport_LandBasedCarbonCaluculations_S("ModelID" uuid) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	id uuid;
	c refcursor;
	n int := 0;
BEGIN
	FOR id IN SELECT p."LandUseProjectID" FROM LandUseProject_S($1, NULL) p LOOP
		n := n + 1;
		c := 'calculations_' || n;
		OPEN c FOR SELECT p."ProjectName", p."Area", p."ProjectLife", x."Pool", x."Value", x."Basis"
			FROM "LandUseProject" p
				CROSS JOIN LATERAL (
					SELECT v.o, v.pool AS "Pool", LandUseRound(v.val)::text AS "Value", ''::text AS "Basis"
					FROM (VALUES
						(1, 'Above-ground biomass', p."AboveGroundBiomass"),
						(2, 'Above-ground biomass carbon', p."AboveGroundBiomassCarbon"),
						(3, 'Root-to-shoot ratio', p."RootToShootRatio"),
						(4, 'Total biomass carbon', p."BiomassTotalCarbon"),
						(5, 'Forest litter', p."ForestLitter"),
						(6, 'Grassland biomass', p."GrassLandBiomass"),
						(7, 'Cropland biomass', p."CropLandBiomass"),
						(8, 'Soil reference carbon (SOCref)', p."MineralSoilSOCref"),
						(9, 'Land-use disturbance factor', p."LandUseDistFactor"),
						(10, 'Total soil carbon', p."TotalSoilCarbon"),
						(11, 'Emission factor (organic soil)', p."EmissionFactor"),
						(12, 'Non-soil carbon', p."NonSoilCarbon"),
						(13, 'Total land-use carbon', p."TotalLandUseCarbon"),
						(14, 'Grassland total carbon', p."GrassLandTotalCarbon"),
						(15, 'Cropland total carbon', p."CropLandTotalCarbon"),
						(16, 'Settlement total carbon', p."SettlementTotalCarbon")) v (o, pool, val)
					WHERE v.val IS NOT NULL
					UNION ALL
					SELECT 100, 'Basis: ' || COALESCE(t."Description", ''), '', b."Basis"
					FROM "LandUseBasis" b LEFT JOIN "Lookup" t ON t."LookupID" = b."ParameterType"
					WHERE b."ProjectID" = p."LandUseProjectID" AND b."Basis" <> '') x
			WHERE p."LandUseProjectID" = id
			ORDER BY x.o, x."Pool";
		RETURN NEXT c;
	END LOOP;
END $$;
