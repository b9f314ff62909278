import re,sys
src=open('../src/MSSQL.vbproj').read()
mine=set(open('/tmp/s16mine.txt').read().split())
enabled=set(sys.argv[1:])  # files of mine to include; 'ALL' = all
m=re.search(r'<Compile Remove="([^"]*)"',src)
lst=m.group(1).split(';')
keep=[x for x in lst if not (x in mine and ('ALL' in enabled or x in enabled or x.split('.')[0].lower() in {e.lower() for e in enabled}))]
keep=['../src/'+x for x in keep]
out=src.replace(m.group(0),'<Compile Remove="'+';'.join(keep)+'"')
out=out.replace('../../stubs','../../stubs').replace('<PropertyGroup>','<PropertyGroup>\n    <EnableDefaultCompileItems>false</EnableDefaultCompileItems><AssemblyName>MSSQL</AssemblyName>',1)
out=out.replace('<ItemGroup Label="NotYetBuilt">','<ItemGroup><Compile Include="../src/**/*.vb" Exclude="../src/obj/**;../src/bin/**" /></ItemGroup>\n  <ItemGroup Label="NotYetBuilt">')
out=out.replace('<Compile Include="../../stubs/OleDb/*.vb" />','<Compile Include="../../stubs/OleDb/*.vb" />\n    <None Include="../src/app.config" Link="app.config" />')
open('Scratch.vbproj','w').write(out)
