/*
 * Reads the ClickOnce deployment version when the application was network-deployed, returning a
 * caption string and keeping its four parts as text in public fields.
 */
using System;

namespace EvteVan.EvteVanCS
{
    public class EvteVanCS_ClickOnce
    {
        public String major = "";
        public String minor = "";
        public String build = "";
        public String revision = "";

        public String getVersion()
        {
            string strVer = "";
            if (System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed)
            {
                System.Version deployedVersion = System.Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion;
                strVer = String.Format("ClickOnce published Version: v{0}.{1}.{2}.{3}",
                    deployedVersion.Major,
                    deployedVersion.Minor,
                    deployedVersion.Build,
                    deployedVersion.Revision);
                major = deployedVersion.Major.ToString();
                minor = deployedVersion.Minor.ToString();
                build = deployedVersion.Build.ToString();
                revision = deployedVersion.Revision.ToString();
            }
            return strVer;
        }
    }
}
