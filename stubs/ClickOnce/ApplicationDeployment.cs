// Stand-in for ClickOnce deployment, which cannot be had on Mono: only the members EvteVanCS
// calls. A program is network-deployed when it was started through a ClickOnce activation
// context; run any other way (as everywhere on this machine) it is not.
using System;

namespace System.Deployment.Application
{
    public class ApplicationDeployment
    {
        private ApplicationDeployment(Version version)
        {
            CurrentVersion = version;
        }

        public static bool IsNetworkDeployed
        {
            get { return AppDomain.CurrentDomain.ActivationContext != null; }
        }

        public static ApplicationDeployment CurrentDeployment
        {
            get
            {
                if (!IsNetworkDeployed)
                    throw new InvalidOperationException("The application is not network deployed.");
                // The activation's identity reads "name, Version=1.2.3.4, ...".
                foreach (string part in AppDomain.CurrentDomain.ActivationContext.Identity.FullName.Split(','))
                {
                    string[] pair = part.Trim().Split('=');
                    if (pair.Length == 2 && string.Equals(pair[0], "version", StringComparison.OrdinalIgnoreCase))
                        return new ApplicationDeployment(new Version(pair[1]));
                }
                throw new InvalidOperationException("The activation names no version.");
            }
        }

        public Version CurrentVersion { get; private set; }
    }
}
